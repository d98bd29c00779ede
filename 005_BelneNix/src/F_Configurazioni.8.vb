' Handles part of the configuration form: loading one user's permission flags from TabellaUtenti
' into check boxes, deleting a user, storing the users grid's sort state in
' TabellaOrdinamentoGriglia, and keeping the selected-user index, the grid selection and the
' Insert/Modify button in step. Every query builds its text in the shared g_Comando string and
' runs on the shared ConnessioneDB. A data reader must therefore be closed before another command
' runs on that connection. Company-data fields set the shared Modificato flag and refresh the font
' preview through CaricaEsempiFont. Decimal-place fields are clamped to 0–6 when they lose focus,
' and the default-printer combo is filled from the installed printers.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Convert
Imports System.Net.Mail
Imports System.IO.StringReader
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports ZXing
Imports ZXing.Common
Imports ZXing.QrCode
Imports ZXing.QrCode.Internal
Imports System.Web
Imports System.Web.Services
Imports separatore_migliaia
Imports System.Drawing.Printing

Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each Permessi* column of the user row whose indice equals IndiceTMP into the check
    ''' box of the same name. If no row matches, every box keeps whatever state it already had, so
    ''' callers that need a blank form must clear it first.
    ''' </summary>
    Public Sub CaricaPermessiUtente(ByVal IndiceTMP As Long)


        Dim Comando As New MySqlCommand
        Dim RDR As MySqlDataReader

        ' IndiceTMP is a Long, so the concatenation can only insert digits and an optional minus
        ' sign.
        g_Comando = "Select * from TabellaUtenti where indice = " & IndiceTMP & ""

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        ' The reader holds ConnessioneDB until it is closed at the end of the method; no other
        ' command can use that connection in between.
        RDR = Comando.ExecuteReader()


        If RDR.HasRows Then
            ' Only the first matching row is read.
            RDR.Read()

            ' The same pattern repeats for every column below: a NULL in the database leaves the
            ' box unchecked.
            If IsDBNull(RDR("PermessiDocumenti")) Then
                PermessiDocumenti.CheckState = CheckState.Unchecked
            Else
                ' The stored value goes straight into the CheckState enum, so 0, 1 and 2 give
                ' Unchecked, Checked and Indeterminate.
                PermessiDocumenti.CheckState = RDR("PermessiDocumenti")
            End If
            ' The parent box is set before this one, so its CheckedChanged handler enables or
            ' disables this box before this box receives its own stored value.
            If IsDBNull(RDR("PermessiDocumentiRicercaAvanzata")) Then
                PermessiDocumentiRicercaAvanzata.CheckState = CheckState.Unchecked
            Else
                PermessiDocumentiRicercaAvanzata.CheckState = RDR("PermessiDocumentiRicercaAvanzata")
            End If
            If IsDBNull(RDR("PermessiAnagrafiche")) Then
                PermessiAnagrafiche.CheckState = CheckState.Unchecked
            Else
                PermessiAnagrafiche.CheckState = RDR("PermessiAnagrafiche")
            End If
            If IsDBNull(RDR("PermessiAnagraficheRicercaAvanzata")) Then
                PermessiAnagraficheRicercaAvanzata.CheckState = CheckState.Unchecked
            Else
                PermessiAnagraficheRicercaAvanzata.CheckState = RDR("PermessiAnagraficheRicercaAvanzata")
            End If
            If IsDBNull(RDR("PermessiScadenzario")) Then
                PermessiScadenzario.CheckState = CheckState.Unchecked
            Else
                PermessiScadenzario.CheckState = RDR("PermessiScadenzario")
            End If
            If IsDBNull(RDR("PermessiStatistiche")) Then
                PermessiStatistiche.CheckState = CheckState.Unchecked
            Else
                PermessiStatistiche.CheckState = RDR("PermessiStatistiche")
            End If
            If IsDBNull(RDR("PermessiAnalisi")) Then
                PermessiAnalisi.CheckState = CheckState.Unchecked
            Else
                PermessiAnalisi.CheckState = RDR("PermessiAnalisi")
            End If
            If IsDBNull(RDR("PermessiMagazzino")) Then
                PermessiMagazzino.CheckState = CheckState.Unchecked
            Else
                PermessiMagazzino.CheckState = RDR("PermessiMagazzino")
            End If
            If IsDBNull(RDR("PermessiTabelle")) Then
                PermessiTabelle.CheckState = CheckState.Unchecked
            Else
                PermessiTabelle.CheckState = RDR("PermessiTabelle")
            End If
            If IsDBNull(RDR("PermessiUtility")) Then
                PermessiUtility.CheckState = CheckState.Unchecked
            Else
                PermessiUtility.CheckState = RDR("PermessiUtility")
            End If
            If IsDBNull(RDR("PermessiRegistroELiquidazioneIva")) Then
                PermessiRegistroELiquidazioneIva.CheckState = CheckState.Unchecked
            Else
                PermessiRegistroELiquidazioneIva.CheckState = RDR("PermessiRegistroELiquidazioneIva")
            End If
            If IsDBNull(RDR("PermessiRiba")) Then
                PermessiRiba.CheckState = CheckState.Unchecked
            Else
                PermessiRiba.CheckState = RDR("PermessiRiba")
            End If
            If IsDBNull(RDR("PermessiProvvigioniAgenti")) Then
                PermessiProvvigioniAgenti.CheckState = CheckState.Unchecked
            Else
                PermessiProvvigioniAgenti.CheckState = RDR("PermessiProvvigioniAgenti")
            End If
            If IsDBNull(RDR("PermessiRaggruppamentoDocumenti")) Then
                PermessiRaggruppamentoDocumenti.CheckState = CheckState.Unchecked
            Else
                PermessiRaggruppamentoDocumenti.CheckState = RDR("PermessiRaggruppamentoDocumenti")
            End If
            If IsDBNull(RDR("PermessiBanco")) Then
                PermessiBanco.CheckState = CheckState.Unchecked
            Else
                PermessiBanco.CheckState = RDR("PermessiBanco")
            End If
            If IsDBNull(RDR("PermessiStampaMultiplaDocumenti")) Then
                PermessiStampaMultiplaDocumenti.CheckState = CheckState.Unchecked
            Else
                PermessiStampaMultiplaDocumenti.CheckState = RDR("PermessiStampaMultiplaDocumenti")
            End If
            If IsDBNull(RDR("PermessiPrimaNota")) Then
                PermessiPrimaNota.CheckState = CheckState.Unchecked
            Else
                PermessiPrimaNota.CheckState = RDR("PermessiPrimaNota")
            End If
            If IsDBNull(RDR("PermessiElencoClientiFornitori")) Then
                PermessiElencoClientiFornitori.CheckState = CheckState.Unchecked
            Else
                PermessiElencoClientiFornitori.CheckState = RDR("PermessiElencoClientiFornitori")
            End If
            If IsDBNull(RDR("PermessiDiarioPresenze")) Then
                PermessiDiarioPresenze.CheckState = CheckState.Unchecked
            Else
                PermessiDiarioPresenze.CheckState = RDR("PermessiDiarioPresenze")
            End If
            If IsDBNull(RDR("PermessiGestioneAutomezziAziendali")) Then
                PermessiGestioneAutomezziAziendali.CheckState = CheckState.Unchecked
            Else
                PermessiGestioneAutomezziAziendali.CheckState = RDR("PermessiGestioneAutomezziAziendali")
            End If
            If IsDBNull(RDR("PermessiStampaEtichette")) Then
                PermessiStampaEtichette.CheckState = CheckState.Unchecked
            Else
                PermessiStampaEtichette.CheckState = RDR("PermessiStampaEtichette")
            End If
            If IsDBNull(RDR("PermessiConsultazioneCommesse")) Then
                PermessiConsultazioneCommesse.CheckState = CheckState.Unchecked
            Else
                PermessiConsultazioneCommesse.CheckState = RDR("PermessiConsultazioneCommesse")
            End If
            If IsDBNull(RDR("PermessiRitenuteDAcconto")) Then
                PermessiRitenuteDAcconto.CheckState = CheckState.Unchecked
            Else
                PermessiRitenuteDAcconto.CheckState = RDR("PermessiRitenuteDAcconto")
            End If
            If IsDBNull(RDR("PermessiSollecitiPagamenti")) Then
                PermessiSollecitiPagamenti.CheckState = CheckState.Unchecked
            Else
                PermessiSollecitiPagamenti.CheckState = RDR("PermessiSollecitiPagamenti")
            End If
            If IsDBNull(RDR("PermessiCalendarioAppuntamenti")) Then
                PermessiCalendarioAppuntamenti.CheckState = CheckState.Unchecked
            Else
                PermessiCalendarioAppuntamenti.CheckState = RDR("PermessiCalendarioAppuntamenti")
            End If
            If IsDBNull(RDR("PermessiInterventi")) Then
                PermessiInterventi.CheckState = CheckState.Unchecked
            Else
                PermessiInterventi.CheckState = RDR("PermessiInterventi")
            End If

        End If

        ' Closing the reader frees the shared connection for the next command.
        RDR.Close()


    End Sub

    Private Sub NuovoUtente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NuovoUtente.Click
        PulisciCampiUtente()
    End Sub

    Private Sub GrigliaUtenti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaUtenti.KeyPress
        ' KeyPress gives a character, not a key code. Esc arrives as character 27, and Asc returns
        ' 27, which equals the value of Keys.Escape.
        Dim c As Short = Asc(e.KeyChar)
        If c = Keys.Escape Then
            PulisciCampiUtente()
        End If
    End Sub

    Private Sub GrigliaUtenti_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaUtenti.ColumnHeaderMouseClick

        ' The edit fields and the grid selection are cleared before the sort is saved, so no
        ' half-loaded user stays on screen after the rows are reordered.
        PulisciCampiUtente()

        GrigliaUtenti.ClearSelection()


        SalvaOrdinamentoGrigliaUtenti(Me.Name, GrigliaUtenti.Name, e.ColumnIndex)


    End Sub
    ''' <summary>
    ''' Keeps one row per Form/Griglia pair: it looks for an existing Indice, then issues an INSERT
    ''' or an UPDATE carrying the same values. Colonna takes the index of the grid's SortedColumn,
    ''' NomeColonnaDB takes the DataPropertyName of the clicked column, and Ordinamento takes
    ''' SortOrder minus one. NumeroColonnaCliccata is used only to reach the grid and that property
    ''' name.
    ''' </summary>
    Public Sub SalvaOrdinamentoGrigliaUtenti(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)


        Dim Comando As New MySqlCommand
        Dim RDR As MySqlDataReader


        g_Comando = "Select Indice from TabellaOrdinamentoGriglia " & _
                    "WHERE Form = @Form and Griglia = @Griglia"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.Parameters.AddWithValue("@Form", ConvertiInStringa(NomeForm))
        Comando.Parameters.AddWithValue("@Griglia", ConvertiInStringa(NomeGriglia))

        RDR = Comando.ExecuteReader()

        ' Only whether a row exists matters; the Indice value itself is never read.
        RDR.Read()

        If Not RDR.HasRows Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@Form,"
            g_Comando = g_Comando & "@Griglia,"
            g_Comando = g_Comando & "" & Val(GrigliaUtenti.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "@NomeColonnaDB,"
            ' SortOrder counts None = 0, Ascending = 1 and Descending = 2. After subtracting 1, an
            ' ascending sort is stored as 0 and a descending one as 1.
            g_Comando = g_Comando & "" & Val(GrigliaUtenti.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando & ")"
        Else

            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = @Form, "
            g_Comando = g_Comando & "Griglia = @Griglia, "
            g_Comando = g_Comando & "Colonna = " & Val(GrigliaUtenti.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = @NomeColonnaDB, "
            g_Comando = g_Comando & "Ordinamento = " & Val(GrigliaUtenti.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando & "WHERE Form = @Form and Griglia = @Griglia"
        End If

        ' The reader must be closed here, before ExecuteNonQuery reuses the same connection.
        RDR.Close()


        ' The same command object is reused, so the @Form and @Griglia parameters added for the
        ' SELECT still apply to the INSERT or UPDATE; only @NomeColonnaDB is new.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.Parameters.AddWithValue("@NomeColonnaDB", ConvertiInStringa(GrigliaUtenti.Columns(NumeroColonnaCliccata).DataPropertyName))

        Comando.ExecuteNonQuery()

        Comando.Dispose()

    End Sub

    Private Sub GrigliaUtenti_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaUtenti.MouseDown
        NoGrigliaClick = False
    End Sub

    Private Sub CancellaUtente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaUtente.Click
        CancellaUt()
    End Sub
    ''' <summary>
    ''' Needs a non-zero IndiceSelezioneUtente and a Yes to the confirmation, then deletes that row
    ''' by indice, logs the deletion, reloads the grid and clears the fields.
    ''' </summary>
    Public Sub CancellaUt()

        Dim Comando As New MySqlCommand

        ' An empty or non-numeric index gives Val = 0, so having no user selected stops here with
        ' a message.
        If Val(IndiceSelezioneUtente.Text) = 0 Then
            MsgBox("Attenzione selezionare l'utente da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Adding the two flags shows a question icon with Yes and No buttons; only an explicit No
        ' cancels.
        If MsgBox("Attenzione cancellare l'utente selezionato?", MsgBoxStyle.Question + vbYesNo) = vbNo Then Exit Sub

        g_Comando = "DELETE from TabellaUtenti where indice = " & Val(IndiceSelezioneUtente.Text)

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Comando.ExecuteNonQuery()

        Comando.Dispose()


        If Not g_DisabilitaLogOperazioni Then
            ' The log reads NomeUtente before PulisciCampiUtente runs, so it still records the
            ' name of the user just deleted.
            ScriviLog(g_Utente, My.Computer.Name, Now(), "Cancellato utente (" & NomeUtente.Text & ")", False)
        End If

        ' The grid is reloaded before the fields are cleared, so the deleted row is gone by the
        ' time the selection is reset.
        AggiornaGrigliaUtenti()

        PulisciCampiUtente()

    End Sub

    Private Sub GrigliaUtenti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaUtenti.KeyDown

        'Rimosso suono irritante della selezione
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress also keeps Enter from reaching the KeyPress handler.
            e.SuppressKeyPress = True
        End If

        If e.KeyCode = Keys.Delete Then

            ' CancellaUtente_Click ignores both of its arguments, so the Delete key runs exactly
            ' the same path as the button.
            CancellaUtente_Click("", AcceptButton)

        End If

    End Sub

    ''' <summary>
    ''' Outside Mono the timer starts on every Enter; under Mono it starts only while
    ''' FuocoInTabUtenti is still False.
    ''' </summary>
    Private Sub TabUtenti_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabUtenti.Enter
        ' Mono raises the Enter of the tab page at the tab's choice and again at every focus move
        ' between its own controls: there only the first Enter after a Leave starts the timer.
        If Type.GetType("Mono.Runtime") Is Nothing OrElse Not FuocoInTabUtenti Then TimerTabUtenti.Start()
        ' The flag is set after the test, so the first Enter following a Leave still sees False.
        FuocoInTabUtenti = True
    End Sub

    ''' <summary>
    ''' Resetting the flag here lets the next entry into the tab start the timer again.
    ''' </summary>
    Private Sub TabUtenti_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabUtenti.Leave
        FuocoInTabUtenti = False
    End Sub

    Private Sub TabUtentiMobili_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabUtentiMobili.Enter
        ' Mono solleva l'Enter della pagina alla scelta della scheda e di nuovo a ogni spostamento del
        ' fuoco tra i suoi controlli: come su Windows, il timer parte solo al primo dopo un Leave.
        If Type.GetType("Mono.Runtime") Is Nothing OrElse Not EntratoInTabUtentiMobili Then TimerTabUtentiDispositiviMobili.Start()
        ' Set after the test, like FuocoInTabUtenti, so only later Enters within the same visit
        ' are skipped.
        EntratoInTabUtentiMobili = True
    End Sub

    ''' <summary>
    ''' Re-arms the timer for the next time this tab is entered.
    ''' </summary>
    Private Sub TabUtentiMobili_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabUtentiMobili.Leave
        EntratoInTabUtentiMobili = False
    End Sub

    ''' <summary>
    ''' Clears the grid selection one tick after the tab is entered, once the Enter handling has
    ''' finished. The timer stops itself after that, so it acts only once per start.
    ''' </summary>
    Private Sub TimerTabUtenti_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerTabUtenti.Tick
        GrigliaUtenti.ClearSelection()
        TimerTabUtenti.Stop()
        TimerTabUtenti.Enabled = False
    End Sub

    ''' <summary>
    ''' Each company-data field marks the form modified and rebuilds the font preview, which shows
    ''' these texts.
    ''' </summary>
    Private Sub RagioneSociale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.TextChanged
        Modificato = True
        CaricaEsempiFont()
    End Sub

    Private Sub Indirizzo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indirizzo.TextChanged
        Modificato = True
        CaricaEsempiFont()
    End Sub

    Private Sub Cap_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cap.TextChanged
        Modificato = True
        CaricaEsempiFont()
    End Sub

    Private Sub Comune_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Comune.TextChanged
        Modificato = True
        CaricaEsempiFont()
    End Sub

    Private Sub Provincia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Provincia.TextChanged
        Modificato = True
        CaricaEsempiFont()
    End Sub

    ''' <summary>
    ''' Unlike the other fields, this one only refreshes the preview and leaves Modificato
    ''' unchanged.
    ''' </summary>
    Private Sub Nazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nazione.TextChanged
        CaricaEsempiFont()
    End Sub

    Private Sub PIva_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PIva.TextChanged
        Modificato = True
        CaricaEsempiFont()
    End Sub

    Private Sub CodiceFiscale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceFiscale.TextChanged
        Modificato = True
        CaricaEsempiFont()
    End Sub

    Private Sub Riga1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Riga1.TextChanged
        Modificato = True
        CaricaEsempiFont()
    End Sub

    Private Sub Riga2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Riga2.TextChanged
        Modificato = True
        CaricaEsempiFont()
    End Sub

    Private Sub Riga3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Riga3.TextChanged
        Modificato = True
        CaricaEsempiFont()
    End Sub

    ''' <summary>
    ''' The password and recovery fields play no part in the preview, so they only mark the form
    ''' modified.
    ''' </summary>
    Private Sub PasswordProgramma_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasswordProgramma.TextChanged
        Modificato = True
    End Sub

    Private Sub ConfermaPasswordProgramma_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfermaPasswordProgramma.TextChanged
        Modificato = True
    End Sub

    Private Sub DomandaRecuperoPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DomandaRecuperoPassword.TextChanged
        Modificato = True
    End Sub
    Private Sub RispostaRecuperoPassword_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RispostaRecuperoPassword.LostFocus
        ' If trimming changes the text, the assignment raises TextChanged, which also sets
        ' Modificato.
        RispostaRecuperoPassword.Text = Trim(RispostaRecuperoPassword.Text)
    End Sub
    Private Sub RispostaRecuperoPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RispostaRecuperoPassword.TextChanged
        Modificato = True
    End Sub

    Private Sub SuggerimentoRecuperoPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SuggerimentoRecuperoPassword.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' A zero index puts the form in insert mode; any other value selects the matching grid row and
    ''' switches to modify mode. With On Error Resume Next, a failing step is skipped and the
    ''' remaining steps still run.
    ''' </summary>
    Private Sub IndiceSelezioneUtente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndiceSelezioneUtente.TextChanged

        On Error Resume Next

        If Val(IndiceSelezioneUtente.Text) = 0 Then
            GrigliaUtenti.ClearSelection()
            InserisciUtente.Text = "Inserisci"
            InserisciUtente.BackColor = CancellaUtente.BackColor
            ' Setting BackColor on a button turns UseVisualStyleBackColor off. Here the visual
            ' style is restored last, so the plain look wins.
            InserisciUtente.UseVisualStyleBackColor = True 'Disabilita la proprietà BackColor
            CancellaUtente.Enabled = False
        Else
            ' TrovaRowSelezionata returns 0 when no row matches, so an unknown index selects the
            ' first row.
            GrigliaUtenti.Rows.Item(TrovaRowSelezionata(Val(IndiceSelezioneUtente.Text))).Selected = True

            InserisciUtente.Text = "Modifica"
            InserisciUtente.UseVisualStyleBackColor = True 'Disabilita la proprietà BackColor
            ' This is assigned after UseVisualStyleBackColor, so the yellow stays visible and
            ' marks modify mode.
            InserisciUtente.BackColor = txtpercoloregiallo.BackColor

            CancellaUtente.Enabled = True
        End If

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Scans the rows in order and returns the position of the first row whose column 0 shows
    ''' IndiceTMP. It returns 0 both when row 0 matches and when nothing matches.
    ''' </summary>
    Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer


        On Error Resume Next

        Dim x As Integer
        TrovaRowSelezionata = 0


        For x = 0 To GrigliaUtenti.RowCount - 1

            ' The formatted cell text is compared with an Integer under late binding, so a cell
            ' showing "12" matches IndiceTMP = 12.
            If GrigliaUtenti.Rows(x).Cells(0).FormattedValue = IndiceTMP Then

                TrovaRowSelezionata = x
                Exit For
            End If

        Next

        On Error GoTo 0

    End Function

    Private Sub GrigliaUtenti_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaUtenti.SelectionChanged

        If GrigliaUtenti.SelectedRows.Count > 0 Then
            ' The click handler is passed to ClickDaSelezione as a lambda instead of being called
            ' directly.
            ClickDaSelezione(GrigliaUtenti, Sub() GrigliaUtenti_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaUtenti) Then
            ' With no rows selected, the fields are cleared only when SelezioneInSpostamento
            ' reports False.
            PulisciCampiUtente()
        End If

    End Sub

    ''' <summary>
    ''' The advanced-search box depends on its parent: unchecking the parent also unchecks and
    ''' disables the child. This handler also fires while CaricaPermessiUtente assigns the parent.
    ''' </summary>
    Private Sub PermessiAnagrafiche_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PermessiAnagrafiche.CheckedChanged
        If PermessiAnagrafiche.Checked Then
            PermessiAnagraficheRicercaAvanzata.Enabled = True
        Else
            PermessiAnagraficheRicercaAvanzata.Checked = False
            PermessiAnagraficheRicercaAvanzata.Enabled = False
        End If
    End Sub

    Private Sub PermessiDocumenti_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PermessiDocumenti.CheckedChanged
        If PermessiDocumenti.Checked Then
            PermessiDocumentiRicercaAvanzata.Enabled = True
        Else
            PermessiDocumentiRicercaAvanzata.Checked = False
            PermessiDocumentiRicercaAvanzata.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Normalises the text with Val and clamps it to 0–6: "12" becomes 6, "-2" becomes 0, and "abc"
    ''' becomes 0.
    ''' </summary>
    Private Sub DecimaliPrezzo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimaliPrezzo.LostFocus
        DecimaliPrezzo.Text = Val(DecimaliPrezzo.Text)

        If Val(DecimaliPrezzo.Text) < 0 Then DecimaliPrezzo.Text = "0"
        If Val(DecimaliPrezzo.Text) > 6 Then DecimaliPrezzo.Text = "6"
    End Sub

    ''' <summary>
    ''' Applies the same 0–6 clamp as DecimaliPrezzo, here to quantity decimals.
    ''' </summary>
    Private Sub DecimaliQta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimaliQta.LostFocus
        DecimaliQta.Text = Val(DecimaliQta.Text)

        If Val(DecimaliQta.Text) < 0 Then DecimaliQta.Text = "0"
        If Val(DecimaliQta.Text) > 6 Then DecimaliQta.Text = "6"
    End Sub

    Private Sub DecimaliValuta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimaliValuta.LostFocus
        DecimaliValuta.Text = Val(DecimaliValuta.Text)

        If Val(DecimaliValuta.Text) < 0 Then DecimaliValuta.Text = "0"
        If Val(DecimaliValuta.Text) > 6 Then DecimaliValuta.Text = "6"
    End Sub

    ''' <summary>
    ''' The incoming-price and incoming-quantity fields below use the same 0–6 rule.
    ''' </summary>
    Private Sub DecimaliPrezzoIngresso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimaliPrezzoIngresso.LostFocus
        DecimaliPrezzoIngresso.Text = Val(DecimaliPrezzoIngresso.Text)

        If Val(DecimaliPrezzoIngresso.Text) < 0 Then DecimaliPrezzoIngresso.Text = "0"
        If Val(DecimaliPrezzoIngresso.Text) > 6 Then DecimaliPrezzoIngresso.Text = "6"
    End Sub

    Private Sub DecimaliQtaIngresso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimaliQtaIngresso.LostFocus
        DecimaliQtaIngresso.Text = Val(DecimaliQtaIngresso.Text)

        If Val(DecimaliQtaIngresso.Text) < 0 Then DecimaliQtaIngresso.Text = "0"
        If Val(DecimaliQtaIngresso.Text) > 6 Then DecimaliQtaIngresso.Text = "6"
    End Sub

    ''' <summary>
    ''' Only a mouse release marks the form modified here; the check state itself is not inspected.
    ''' </summary>
    Private Sub VisualizzaLogoInStampa_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaLogoInStampa.MouseUp
        Modificato = True
    End Sub

    ''' <summary>
    ''' The preview is rebuilt because the logo setting changes how the documents preview is drawn.
    ''' </summary>
    Private Sub VisualizzaLogoInDocumenti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaLogoInDocumenti.MouseUp
        CaricaEsempiFont()
        Modificato = True
    End Sub

    ''' <summary>
    ''' Appends an empty entry, then every installed printer name in the order the system lists
    ''' them. The blank entry sits at index 0, so printer names start at index 1. Items are appended
    ''' without clearing, so each call adds another full list.
    ''' </summary>
    Public Sub CaricaStampanti()

        Dim pkSettings As New PageSettings()
        Dim pkPrinters As PrinterSettings.StringCollection
        Dim nCount As Integer

        'Define que quais são as impressoras om a variável pkPrinters
        pkPrinters = PrinterSettings.InstalledPrinters

        StampantePredefinita.Items.Add("")

        'Define a collection dos Items
        For nCount = 0 To pkPrinters.Count - 1

            StampantePredefinita.Items.Add(pkPrinters(nCount))

        Next nCount

    End Sub

    ''' <summary>
    ''' A new font choice rebuilds the preview and marks the configuration modified.
    ''' </summary>
    Private Sub FontRagioneSociale_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontRagioneSociale.SelectedIndexChanged
        CaricaEsempiFont()
        Modificato = True
    End Sub



End Class
