' Handles the warehouse menu of the article form, working on the articles currently listed in
' Griglia. One handler applies a typed reorder quantity to the listed articles, and another runs
' the stock-value calculation once the warehouse scope is confirmed. Two handlers delete listed
' articles in bulk. Both delete handlers require three confirmations, then build semicolon-joined
' statements per grid row, bound to @Codice parameters named by row index. They send these through
' one reused MySqlCommand in batches on ConnessioneDB, then run a second pass that removes article
' images over ConnessioneDB_FILE before reloading the article datasets and the grid.
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Partial Public Class F_Magazzino
    Inherits System.Windows.Forms.Form

#Region "MENU MAGAZZINO"
    Private Sub ImpostaQuantitàDiRiordinoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpostaQuantitàDiRiordinoToolStripMenuItem.Click
        Dim Risposta As String
        Risposta = InputBox("Quantità di riordino da impostare agli articoli visualizzati nel magazzino:", "Quantita riordino")
        ' InputBox returns an empty string both for Cancel and for a blank field, so either one
        ' ends the operation before anything is written.
        If Risposta = "" Then
            MsgBox("Operazione annullata!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The typed text is not checked here; whatever number ConvertiInNumero produces goes
        ' straight to the routine that updates the listed articles.
        ModificaQuantitaRiordinoArticoliVisualizzati(ConvertiInNumero(Risposta))
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica quantità di riordino articoli di magazzino", False)
        ' Reached only if the update and the log returned without an exception.
        F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True
    End Sub
    ''' <summary>
    ''' Deletes only the listed articles that have no stock and no recorded use, with their invoice
    ''' codes, supplier links, lots, movements and bill-of-materials rows, then their images. Both
    ''' passes walk the grid with the same candidate test, so each pass rebuilds the same parameter
    ''' names from the same row indexes.
    ''' </summary>
    Private Sub SoloArticoliNonUtilizzatiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SoloArticoliNonUtilizzatiToolStripMenuItem.Click
        Dim ComandoMySql As New MySql.Data.MySqlClient.MySqlCommand
        Dim Contatore, ContSalvataggio, MassimoPerSalvataggio As Integer
        Dim StringaComandoSQL, StringaFiltroWhereIN As String
        Dim ConfermaOperazione As String
        Dim ParametroCodice As String
        Dim I As Integer
        ContSalvataggio = 0
        MassimoPerSalvataggio = 0
        ' MaxRighe counts every grid row, not just the candidates; the tail-flush test below is
        ' computed from it.
        Dim MaxRighe As Integer = Griglia.RowCount
        ' The read-only license type stops here, before any confirmation is asked.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", 48)
            Exit Sub
        Else
            ' All three gates must pass: OK on the backup warning (Cancel is the default button),
            ' Yes on the delete question (No is the default), and CONFERMO typed in the input box.
            If MsgBox("Attenzione, questa operazione è irreversibile, pertanto se non è stato effettuato un backup del database è consigliato annullare l'operazione!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = vbCancel Then Exit Sub
            If MsgBox("Attenzione, questa operazione cancellerà tutti gli articoli visualizzati in modo irreversibile, continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbNo Then Exit Sub
            ConfermaOperazione = InputBox("Per confermare l'operazione di cancellazione degli articoli visualizzati digitare ""CONFERMO"" nel campo sottostante:", "Conferma")
            ' The typed word is compared after Trim and UCase, so " confermo " is accepted. An
            ' empty or cancelled box gives the not-confirmed message, and any other text gives the
            ' typing-error message. Both exit before the form is locked.
            If UCase(Trim(ConfermaOperazione)) <> "" Then
                If UCase(Trim(ConfermaOperazione)) <> "CONFERMO" Then
                    MsgBox("Errore di digitazione!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Else
                MsgBox("Cancellazione degli articoli visualizzati non confermata!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Each of the two passes advances the bar once per grid row, candidate or not, so 40
            ' rows give a maximum of 80.
            ProgressBarMenu.Maximum = Griglia.RowCount * 2
            ProgressBarMenu.Value = 0
            StringaComandoSQL = ""
            BloccaSbloccaFormPerCalcoloListini("Blocca")
            Semaforo("Rosso")
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Avvio procedura di cancellazione multipla degli articoli di magazzino non utilizzati ...", False)
            ' One command object carries the parameters for a whole batch. They are cleared after
            ' each execution so the next batch starts empty.
            ComandoMySql.Parameters.Clear()
            For Contatore = 0 To Griglia.RowCount - 1
                ' Only rows with no stock (column 10, Q.tà, blank) become candidates. The NOT
                ' EXISTS conditions added to each DELETE below check for real use in documents,
                ' movements, inventories, bills of materials, production sheets and transfers.
                If Trim(Griglia.Rows(Contatore).Cells(10).FormattedValue) = "" Then
                    ' Naming the parameter by row index keeps names unique inside a batch: row 7
                    ' binds @Codice7, and every statement for that row refers to it. The value is
                    ' the code in column 1.
                    ParametroCodice = "@Codice" & Contatore
                    ComandoMySql.Parameters.AddWithValue(ParametroCodice, ConvertiInStringa(Griglia.Rows(Contatore).Cells(1).FormattedValue))
                    ' The same conditions close every statement for this code, so the article and
                    ' each of its linked records are handled under one condition.
                    StringaFiltroWhereIN = " AND NOT EXISTS (Select * FROM TabellaRighe where Codice = " & ParametroCodice & ") AND " & _
                    " NOT EXISTS (Select * FROM TabellaMovimentiArticoli where Codice = " & ParametroCodice & ") AND " & _
                    "NOT EXISTS (Select * FROM TabellaRigheInventario where Codice = " & ParametroCodice & ") AND " & _
                    "NOT EXISTS (Select * FROM TabellaDistintaBase where CodiceArticolo = " & ParametroCodice & ") AND " & _
                    "NOT EXISTS (Select * FROM TabellaSchedaProduzione where CodiceArticoloDaProdurre = " & ParametroCodice & ") AND " & _
                    "NOT EXISTS (Select * FROM TabellaAssociataSchedaProduzione where CodiceArticolo = " & ParametroCodice & ") AND " & _
                    "NOT EXISTS (Select * FROM TabellaRigheSpostamentoArticoli where Codice = " & ParametroCodice & ") "
                    ' Six statements are appended per candidate, each closed by the same NOT
                    ' EXISTS tail, with the article row first and its dependent tables after it in
                    ' the same batch string.
                    g_Comando = "DELETE FROM TabellaArticoli WHERE Codice = " & ParametroCodice & StringaFiltroWhereIN
                    StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                    g_Comando = "DELETE FROM TabellaCodiciFatturaPA WHERE CodiceArticoloAssociato = " & ParametroCodice & StringaFiltroWhereIN
                    StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                    g_Comando = "DELETE FROM TabellaMovimentiArticoli WHERE Codice = " & ParametroCodice & StringaFiltroWhereIN
                    StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                    g_Comando = "DELETE FROM TabellaDistintaBase WHERE (CodiceArticolo = " & ParametroCodice & " or CodiceArticoloComposto = " & _
                                                        ParametroCodice & ")" & StringaFiltroWhereIN
                    StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                    g_Comando = "DELETE FROM TabellaFornitoriArticoli WHERE CodiceArticoloAssociato = " & ParametroCodice & StringaFiltroWhereIN
                    StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                    g_Comando = "DELETE FROM TabellaLotti WHERE CodiceArticoloAssociato = " & ParametroCodice & StringaFiltroWhereIN
                    StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                    ' ContSalvataggio counts the candidates so far and drives the 50-row flush.
                    ' MassimoPerSalvataggio counts the rows in the current batch and is reset on
                    ' each flush inside the loop.
                    ContSalvataggio = ContSalvataggio + 1
                    MassimoPerSalvataggio = MassimoPerSalvataggio + 1
                    ' Every 50th candidate sends the accumulated batch, so 120 candidates send
                    ' batches at the 50th and 100th.
                    If ContSalvataggio Mod 50 = 0 Then
                        ComandoMySql.CommandText = StringaComandoSQL
                        ComandoMySql.Connection = ConnessioneDB
                        ComandoMySql.ExecuteNonQuery()
                        ComandoMySql.Dispose()
                        ComandoMySql.Parameters.Clear()
                        StringaComandoSQL = ""
                        MassimoPerSalvataggio = 0
                    Else
                        ' Tail flush: with MaxRighe = 120, 120 Mod 50 = 20, so this fires once
                        ' ContSalvataggio is past 100 and the batch holds 20 rows. In this pass
                        ' that happens only when every grid row was a candidate; otherwise the
                        ' remaining statements wait for the send after the loop.
                        If ContSalvataggio > MaxRighe - (MaxRighe Mod 50) And MassimoPerSalvataggio = (MaxRighe Mod 50) Then
                            ComandoMySql.CommandText = StringaComandoSQL
                            ComandoMySql.Connection = ConnessioneDB
                            ComandoMySql.ExecuteNonQuery()
                            ComandoMySql.Dispose()
                            ComandoMySql.Parameters.Clear()
                            StringaComandoSQL = ""
                            MassimoPerSalvataggio = 0
                        End If
                    End If
                End If
                ' Advanced for skipped rows too, so the bar stands at half its maximum when the
                ' first pass ends.
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()
            Next
            ' Sends whatever the batch tests left pending; for example, 37 candidates all go out
            ' here in one command.
            If StringaComandoSQL <> "" Then
                ComandoMySql.CommandText = StringaComandoSQL
                ComandoMySql.Connection = ConnessioneDB
                ComandoMySql.ExecuteNonQuery()
                ComandoMySql.Dispose()
            End If
            ' Cleared because the second pass adds the same @Codice names again on this command,
            ' which would otherwise define them twice.
            ComandoMySql.Parameters.Clear()
            StringaComandoSQL = ""
            ' Committed first: the image pass reads TabellaArticoli and would wait on the open delete.
            Semaforo("Verde")
            ' The second pass removes images through ConnessioneDB_FILE instead of ConnessioneDB.
            ' An article picture goes when the first pass deleted its article.
            For Contatore = 0 To Griglia.RowCount - 1
                ' Same candidate test as the first pass. An article kept by the first pass because
                ' it is still referenced also keeps its image, through the NOT EXISTS test on
                ' TabellaArticoli.
                If Trim(Griglia.Rows(Contatore).Cells(10).FormattedValue) = "" Then
                    ParametroCodice = "@Codice" & Contatore
                    ComandoMySql.Parameters.AddWithValue(ParametroCodice, ConvertiInStringa(Griglia.Rows(Contatore).Cells(1).FormattedValue))
                    ' The subquery names the main connection's database explicitly, because this
                    ' command runs on ConnessioneDB_FILE.
                    StringaFiltroWhereIN = " AND Tipo = 'ImmagineArticolo' AND NOT EXISTS (Select * FROM `" & ConnessioneDB.Database & "`.TabellaArticoli where Codice = " & ParametroCodice & ") "
                    ' Images are matched by the numeric index in column 0 through Val, so a
                    ' non-numeric cell yields 0. Only rows of type ImmagineArticolo are touched.
                    g_Comando = "DELETE FROM TabellaImmagini WHERE IndiceAssociato = " & Val(Griglia.Rows(Contatore).Cells(0).FormattedValue) & StringaFiltroWhereIN
                    StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                    ' ContSalvataggio is not reset between passes, so batch boundaries here
                    ' continue from the first-pass total. After 30 first-pass candidates, the
                    ' first image batch goes out on this pass's 20th candidate, when the count
                    ' reaches 50.
                    ContSalvataggio = ContSalvataggio + 1
                    MassimoPerSalvataggio = MassimoPerSalvataggio + 1
                    If ContSalvataggio Mod 50 = 0 Then
                        ComandoMySql.CommandText = StringaComandoSQL
                        ComandoMySql.Connection = ConnessioneDB_FILE
                        ComandoMySql.ExecuteNonQuery()
                        ComandoMySql.Dispose()
                        ComandoMySql.Parameters.Clear()
                        StringaComandoSQL = ""
                        MassimoPerSalvataggio = 0
                    Else
                        If ContSalvataggio > MaxRighe - (MaxRighe Mod 50) And MassimoPerSalvataggio = (MaxRighe Mod 50) Then
                            ComandoMySql.CommandText = StringaComandoSQL
                            ComandoMySql.Connection = ConnessioneDB_FILE
                            ComandoMySql.ExecuteNonQuery()
                            ComandoMySql.Dispose()
                            ComandoMySql.Parameters.Clear()
                            StringaComandoSQL = ""
                            MassimoPerSalvataggio = 0
                        End If
                    End If
                End If
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()
            Next
            ' Leftover image deletes also go to the file connection.
            If StringaComandoSQL <> "" Then
                ComandoMySql.CommandText = StringaComandoSQL
                ComandoMySql.Connection = ConnessioneDB_FILE
                ComandoMySql.ExecuteNonQuery()
                ComandoMySql.Dispose()
            End If
            ComandoMySql.Parameters.Clear()
            ' Logged only after both passes finished without an exception.
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione multipla degli articoli di magazzino non utilizzati eseguita correttamente", False)
            ' The cached article datasets are reloaded before AggiornaGrigliaArticoli refreshes
            ' the grid, and DoEvents lets the form repaint before it is unlocked.
            CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
            CaricaDatasetGenericoDiAppoggio("TabellaArticoli")
            StringaScriviValoreAggiornamentoDB("Articoli", True)
            AggiornaGrigliaArticoli()
            Application.DoEvents()
            BloccaSbloccaFormPerCalcoloListini("Sblocca")
            Me.Cursor = Cursors.Default
            ProgressBarMenu.Value = 0
            MsgBox("Articoli non utilizzati cancellati con successo!", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Deletes every listed article regardless of stock or use, with the same dependent tables as
    ''' the unused-article delete, and removes their images unconditionally. The same three
    ''' confirmations guard it.
    ''' </summary>
    Private Sub TuttiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TuttiToolStripMenuItem.Click
        Dim ComandoMySql As New MySql.Data.MySqlClient.MySqlCommand
        Dim Conferma, ContSalvataggio, MassimoPerSalvataggio As Integer
        Dim I, Contatore As Integer
        Dim StringaComandoSQL, StringaFiltroWhereIN As String
        Dim ConfermaOperazione As String
        Dim ParametroCodice As String
        Contatore = 0
        ContSalvataggio = 0
        MassimoPerSalvataggio = 0
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", 48)
            Exit Sub
        Else
            If MsgBox("Attenzione, questa operazione è irreversibile, pertanto se non è stato effettuato un backup del database è consigliato annullare l'operazione!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = vbCancel Then Exit Sub
            If MsgBox("Attenzione, questa operazione cancellerà tutti gli articoli visualizzati in modo irreversibile, continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbNo Then Exit Sub
            ConfermaOperazione = InputBox("Per confermare l'operazione di cancellazione degli articoli visualizzati digitare ""CONFERMO"" nel campo sottostante:", "Conferma")
            If UCase(Trim(ConfermaOperazione)) <> "" Then
                If UCase(Trim(ConfermaOperazione)) <> "CONFERMO" Then
                    MsgBox("Errore di digitazione!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Else
                MsgBox("Cancellazione degli articoli visualizzati non confermata!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ProgressBarMenu.Maximum = Griglia.RowCount * 2
            ProgressBarMenu.Value = 0
            StringaComandoSQL = ""
            BloccaSbloccaFormPerCalcoloListini("Blocca")
            Semaforo("Rosso")
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Avvio procedura di cancellazione multipla articoli di magazzino ...", False)
            ComandoMySql.Parameters.Clear()
            ' Every grid row is included, and no NOT EXISTS tail guards these statements.
            For Contatore = 0 To Griglia.RowCount - 1
                ParametroCodice = "@Codice" & Contatore
                ComandoMySql.Parameters.AddWithValue(ParametroCodice, ConvertiInStringa(Griglia.Rows(Contatore).Cells(1).FormattedValue))
                g_Comando = "DELETE FROM TabellaArticoli WHERE Codice = " & ParametroCodice
                StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                g_Comando = "DELETE FROM TabellaCodiciFatturaPA WHERE CodiceArticoloAssociato = " & ParametroCodice
                StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                g_Comando = "DELETE FROM TabellaMovimentiArticoli WHERE Codice = " & ParametroCodice
                StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                g_Comando = "DELETE FROM TabellaDistintaBase WHERE CodiceArticolo = " & ParametroCodice & " or CodiceArticoloComposto = " & _
                                                        ParametroCodice
                StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                g_Comando = "DELETE FROM TabellaFornitoriArticoli WHERE CodiceArticoloAssociato = " & ParametroCodice
                StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                g_Comando = "DELETE FROM TabellaLotti WHERE CodiceArticoloAssociato = " & ParametroCodice
                StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                ' Document lines are kept: only their Articolo field is set to 0, and their Codice
                ' stays as it was.
                g_Comando = "UPDATE TabellaRighe SET Articolo = 0 WHERE Codice = " & ParametroCodice & " "
                StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                ContSalvataggio = ContSalvataggio + 1
                MassimoPerSalvataggio = MassimoPerSalvataggio + 1
                If ContSalvataggio Mod 50 = 0 Then
                    ComandoMySql.CommandText = StringaComandoSQL
                    ComandoMySql.Connection = ConnessioneDB
                    ComandoMySql.ExecuteNonQuery()
                    ComandoMySql.Dispose()
                    ComandoMySql.Parameters.Clear()
                    StringaComandoSQL = ""
                    MassimoPerSalvataggio = 0
                Else
                    ' Same tail test as the other delete, using Val(Griglia.RowCount). Because
                    ' every row is processed here, the last partial batch goes out at the final
                    ' row, for example row 120 of 120 with 20 pending.
                    If ContSalvataggio > Val(Griglia.RowCount) - (Val(Griglia.RowCount) Mod 50) And MassimoPerSalvataggio = (Val(Griglia.RowCount) Mod 50) Then
                        ComandoMySql.CommandText = StringaComandoSQL
                        ComandoMySql.Connection = ConnessioneDB
                        ComandoMySql.ExecuteNonQuery()
                        ComandoMySql.Dispose()
                        ComandoMySql.Parameters.Clear()
                        StringaComandoSQL = ""
                        MassimoPerSalvataggio = 0
                    End If
                End If
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()
            Next
            If StringaComandoSQL <> "" Then
                ComandoMySql.CommandText = StringaComandoSQL
                ComandoMySql.Connection = ConnessioneDB
                ComandoMySql.ExecuteNonQuery()
                ComandoMySql.Dispose()
            End If
            ComandoMySql.Parameters.Clear()
            StringaComandoSQL = ""
            ' This pass binds no parameters, since the column 0 index is concatenated as a number.
            ' The first-pass parameters were already cleared above.
            For Contatore = 0 To Griglia.RowCount - 1
                g_Comando = "DELETE FROM TabellaImmagini WHERE IndiceAssociato = " & Val(Griglia.Rows(Contatore).Cells(0).FormattedValue) & " and Tipo = 'ImmagineArticolo'"
                StringaComandoSQL = StringaComandoSQL & g_Comando & ";"
                ContSalvataggio = ContSalvataggio + 1
                MassimoPerSalvataggio = MassimoPerSalvataggio + 1
                ' The count starts from the first-pass total, so the tail test can fire early.
                ' With 120 rows, the count starts at 120 and the first image batch goes out after
                ' only 20 rows.
                If ContSalvataggio Mod 50 = 0 Then
                    ComandoMySql.CommandText = StringaComandoSQL
                    ComandoMySql.Connection = ConnessioneDB_FILE
                    ComandoMySql.ExecuteNonQuery()
                    ComandoMySql.Dispose()
                    StringaComandoSQL = ""
                    MassimoPerSalvataggio = 0
                Else
                    If ContSalvataggio > Val(Griglia.RowCount) - (Val(Griglia.RowCount) Mod 50) And MassimoPerSalvataggio = (Val(Griglia.RowCount) Mod 50) Then
                        ComandoMySql.CommandText = StringaComandoSQL
                        ComandoMySql.Connection = ConnessioneDB_FILE
                        ComandoMySql.ExecuteNonQuery()
                        ComandoMySql.Dispose()
                        StringaComandoSQL = ""
                        MassimoPerSalvataggio = 0
                    End If
                End If
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()
            Next
            If StringaComandoSQL <> "" Then
                ComandoMySql.CommandText = StringaComandoSQL
                ComandoMySql.Connection = ConnessioneDB_FILE
                ComandoMySql.ExecuteNonQuery()
                ComandoMySql.Dispose()
            End If
            ' Unlike the unused-article delete, Semaforo("Verde") comes only after the image pass
            ' as well; these image deletes have no subquery on TabellaArticoli.
            Semaforo("Verde")
            ' Griglia.RowCount is read before the grid is refreshed, so the logged figure is the
            ' number of rows processed.
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione multipla di " & Griglia.RowCount & " articoli di magazzino eseguita correttamente", False)
            CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
            CaricaDatasetGenericoDiAppoggio("TabellaArticoli")
            StringaScriviValoreAggiornamentoDB("Articoli", True)
            AggiornaGrigliaArticoli()
            Application.DoEvents()
            BloccaSbloccaFormPerCalcoloListini("Sblocca")
            Me.Cursor = Cursors.Default
            ProgressBarMenu.Value = 0
            MsgBox("Tutti gli articoli sono stati cancellati con successo!", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Asks to confirm the scope named in the Magazzino box, where the text Tutti means all
    ''' warehouses, then runs CalcolaValoreMagazzinoNEW. The wait cursor is set before the question,
    ''' so each No path restores the default cursor before leaving.
    ''' </summary>
    Private Sub CalcolaValoreMagazzinoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalcolaValoreMagazzinoToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        If Magazzino.Text = "Tutti" Then
            If MsgBox("Calcolare il valore di tutti i magazzini?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            If MsgBox("Calcolare il valore del magazzino: """ & Magazzino.Text & """ ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        CalcolaValoreMagazzinoNEW()
        Cursor = Cursors.Default
    End Sub

#End Region

End Class
