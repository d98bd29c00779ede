' Reconciles warehouse stock with an inventory count and supports the inventory grid around it.
' The realign handler compares two quantity columns of each grid row and turns every difference
' into a load or unload movement row in the movements table. It sends these inserts to MySQL in
' batches, then runs the stock recalculation routines for the affected articles. The quick-entry
' handlers walk the grid from the current row, asking for one value per row through the shared
' F_Password dialog until the user enters nothing. The other handlers total the inventory value,
' open an article card, and re-run the grid search as the user types.
Imports MySql.Data.MySqlClient
Imports Ionic.Zip

Partial Public Class F_Inventario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Brackets the whole run with BloccaSblocca("Blocca"/"Sblocca") and Semaforo("Rosso"/"Verde"),
    ''' so the early Exit Sub paths leave before anything is locked or written.
    ''' </summary>
    Public Sub RiallineaMagazzino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiallineaMagazzino.Click
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand

        Dim ContatoreRecord As Integer
        Dim ContatoreRecordDaAggiornare As Integer
        Dim ContatoreGruppiRecordDaAggiornare As Integer
        Dim ContatoreGruppiArticoliDaAggiornare As Integer

        Dim MovimentoArticolo As String
        Dim ComandiMovimenti As String
        Dim QTA As Double
        Dim QtaApp As Double
        Dim QtaMovimento As Double

        ' A read-only license type stops the operation before any confirmation or database access.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, prima di procedere con l'operazione è necessario terminare le eventuali sessioni di lavoro avviate in altri pc che accedono allo stesso database!" & vbCr & "Continuare?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.No Then Exit Sub

        Codice.Text = ""
        CodiceAggiuntivo.Text = ""
        Descrizione.Text = ""

        ContatoreRecord = 0
        ContatoreRecordDaAggiornare = 0
        ContatoreGruppiRecordDaAggiornare = 0
        ContatoreGruppiArticoliDaAggiornare = 0

        ' A global setting can suppress this second confirmation, so only the multi-PC warning
        ' above is always shown.
        If g_NonVisualizzareMessaggioConfermaRiallineamentoInventario = False Then
            If MsgBox("Riallineare le quantità di magazzino al " & DataRiferimentoInventario.Text & " in base alle quantità effettive?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Call BloccaSblocca("Blocca", "")

        Semaforo("Rosso")

        ComandiMovimenti = ""

        ' Rebuilding the single Codice column and clearing rows makes each run start with an empty
        ' list of articles to recalculate, whatever an earlier run left.
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Clear()
        DataTableArticoliDaImpostareComeDaRiallinare.TableName = "ArticoliDaImpostareComeDaRiallinare"
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Add("Codice", Type.GetType("System.String"))
        DataTableArticoliDaImpostareComeDaRiallinare.Rows.Clear()

        ' Deletes the movements written by any earlier realignment of this same inventory (same
        ' IndiceDocumento and CodiceDocumento as the inserts below), so running it again replaces
        ' them instead of adding duplicates.
        g_Comando = "DELETE from TabellaMovimentiArticoli WHERE IndiceDocumento = " & Val(Indice.Text) & " and CodiceDocumento = @CodiceDocumento "
        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@CodiceDocumento", CodiceInventario.Text)
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Parameters.Clear()
        MyCommand.Dispose()

        ' The first pass only counts rows whose columns 10 and 11 differ. That count sizes the
        ' progress bar and fixes the size of the last partial batch checked in the flush condition
        ' below.
        For Ciclo As Integer = 0 To Griglia.RowCount - 1
            If ConvertiInNumero(Griglia.Rows(Ciclo).Cells(10).FormattedValue) = ConvertiInNumero(Griglia.Rows(Ciclo).Cells(11).FormattedValue) Then Continue For
            ContatoreRecord += 1
        Next

        ProgressBar1.Maximum = ContatoreRecord
        ProgressBar1.Value = 0

        For Ciclo As Integer = 0 To Griglia.RowCount - 1
            QtaApp = ConvertiInNumero(Griglia.Rows(Ciclo).Cells(10).FormattedValue)
            QTA = ConvertiInNumero(Griglia.Rows(Ciclo).Cells(11).FormattedValue)

            If QtaApp = QTA Then Continue For

            ' Only the size of the difference is stored, e.g. 7 against 4 gives 3. The direction
            ' goes into MovimentoArticolo: column 10 larger means Scarica, smaller means Carica.
            QtaMovimento = Math.Abs(QtaApp - QTA)

            MovimentoArticolo = ""
            If QtaApp > QTA Then MovimentoArticolo = "Scarica"
            If QtaApp < QTA Then MovimentoArticolo = "Carica"

            ' All parameters build up on one command until a batch is flushed, so the row index
            ' suffix keeps names such as @Codice_5 and @Codice_6 distinct within a batch.
            Dim SuffissoParametri As String = "_" & Ciclo

            'Aggiornamento tabella movimenti
            g_Comando = "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, Evaso, DataRiferimentoMovimentoArticoli, CodiceMagazzino, NumeroLotto, ScadenzaLotto, TipoMovimento, DescrizioneDocumento ) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now().Date)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now().Date)) & "', "
            g_Comando = g_Comando & "@CodiceDocumento" & SuffissoParametri & ", "
            g_Comando = g_Comando & "@TipoDocumento" & SuffissoParametri & ", "
            g_Comando = g_Comando & "" & Val(NumeroInventario.Text) & ", "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataInventario.Text)) & "', "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "@Codice" & SuffissoParametri & ","
            g_Comando = g_Comando & "@Descrizione" & SuffissoParametri & ","
            g_Comando = g_Comando & "@UM" & SuffissoParametri & ","
            ' Str always writes a period as the decimal separator whatever the regional settings,
            ' which the SQL text needs; numeric values are inlined this way, while text values go
            ' through parameters.
            g_Comando = g_Comando & "" & Str(QtaMovimento) & ","
            g_Comando = g_Comando & "" & Str(ConvertiInNumeroPerDB(Griglia.Rows(Ciclo).Cells(4).FormattedValue)) & ","
            ' PrezzoTotale is the unit price from column 4 times the moved quantity, e.g. 2.5 × 3
            ' = 7.5.
            g_Comando = g_Comando & "" & Str(ConvertiInNumeroPerDB(Griglia.Rows(Ciclo).Cells(4).FormattedValue) * QtaMovimento) & ","
            g_Comando = g_Comando & "'',"
            g_Comando = g_Comando & "" & Str(ConvertiInNumeroPerDB(Griglia.Rows(Ciclo).Cells(8).FormattedValue)) & ","
            ' Exactly one of Scarica and Carica receives the quantity; the other is NULL, so the
            ' movement counts in a single direction.
            If MovimentoArticolo = "Scarica" Then
                g_Comando = g_Comando & "" & Str(QtaMovimento) & ","
            Else
                g_Comando = g_Comando & "null,"
            End If
            If MovimentoArticolo = "Carica" Then
                g_Comando = g_Comando & "" & Str(QtaMovimento) & ","
            Else
                g_Comando = g_Comando & "null,"
            End If
            g_Comando = g_Comando & "null,"
            g_Comando = g_Comando & "null,"
            g_Comando = g_Comando & "null,"
            g_Comando = g_Comando & "0,"
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimentoInventario.Text)) & "', "
            g_Comando = g_Comando & "@CodiceMagazzino" & SuffissoParametri & ","
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "null,"
            g_Comando = g_Comando & "'Inventario',"
            g_Comando = g_Comando & "@DescrizioneDocumento" & SuffissoParametri & " "
            g_Comando = g_Comando & ");"

            MyCommand.Parameters.AddWithValue("@CodiceDocumento" & SuffissoParametri, CodiceInventario.Text)
            MyCommand.Parameters.AddWithValue("@TipoDocumento" & SuffissoParametri, TipoInventario.Text)
            MyCommand.Parameters.AddWithValue("@Codice" & SuffissoParametri, CStr(Griglia.Rows(Ciclo).Cells(1).FormattedValue))
            MyCommand.Parameters.AddWithValue("@Descrizione" & SuffissoParametri, CStr(Griglia.Rows(Ciclo).Cells(2).FormattedValue))
            MyCommand.Parameters.AddWithValue("@UM" & SuffissoParametri, CStr(Griglia.Rows(Ciclo).Cells(3).FormattedValue))
            MyCommand.Parameters.AddWithValue("@CodiceMagazzino" & SuffissoParametri, CodiceMagazzino.Text)
            ' Document description combines inventory code, type, number and date in the form
            ' "code - type n° number del date".
            MyCommand.Parameters.AddWithValue("@DescrizioneDocumento" & SuffissoParametri, CodiceInventario.Text & " - " & TipoInventario.Text & " n° " & Val(NumeroInventario.Text) & " del " & DateValue(DataInventario.Text))

            ComandiMovimenti = ComandiMovimenti & g_Comando

            ' Only articles that move stock are collected for the recalculation step after the
            ' loop; all differing rows still get a movement.
            If ArticoloCheNonMovimentaMagazzino(ConvertiInStringa(CStr(Griglia.Rows(Ciclo).Cells(1).FormattedValue))) = False Then
                DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(ConvertiInStringa(CStr(Griglia.Rows(Ciclo).Cells(1).FormattedValue)))
            End If

            'Periodico aggiornamento
            ContatoreRecordDaAggiornare += 1
            ContatoreGruppiRecordDaAggiornare += 1
            ' A full batch of 100 statements is executed every 100 changed rows, and the
            ' accumulated text and parameters are then reset.
            If ContatoreRecordDaAggiornare Mod 100 = 0 Then
                MyCommand.CommandText = ComandiMovimenti
                MyCommand.Connection = ConnessioneDB
                MyCommand.ExecuteNonQuery()
                MyCommand.Parameters.Clear()
                MyCommand.Dispose()
                ComandiMovimenti = ""
                ContatoreGruppiRecordDaAggiornare = 0
            ElseIf ContatoreRecordDaAggiornare > ContatoreRecord - (ContatoreRecord Mod 100) And ContatoreGruppiRecordDaAggiornare = ContatoreRecord Mod 100 Then
                MyCommand.CommandText = ComandiMovimenti
                MyCommand.Connection = ConnessioneDB
                MyCommand.ExecuteNonQuery()
                MyCommand.Parameters.Clear()
                MyCommand.Dispose()
                ComandiMovimenti = ""
                ContatoreGruppiRecordDaAggiornare = 0
            End If

            ProgressBar1.Value += 1
            ProgressBar1.Refresh()
        Next

        ProgressBar1.Value = 0
        ' The three routines run in this order and only when at least one stock-moving article was
        ' collected.
        If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then
            Call ImpostaArticoliDaRiallineare(CodiceMagazzino.Text)
            Call RiallineaGiacenzeGruppoArticoli(CodiceMagazzino.Text)
            Call ImpostaArticoliDaRiallineareComeNonDaRiallineare()
        End If

        Call StringaScriviValoreAggiornamentoDB("Articoli", True)

        Semaforo("Verde")

        If g_DisabilitaLogOperazioni = False Then Call ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Eseguito riallineamento giacenze inventario (n° " & NumeroInventario.Text & " del " & DataInventario.Text & ")", False)

        Me.Cursor = Cursors.Default
        ' Stays disabled until a quantity is entered again through quick entry, which re-enables
        ' it.
        RiallineaMagazzino.Enabled = False
        ProgressBar1.Value = 0
        ProgressBar1.Refresh()
        Call BloccaSblocca("Sblocca", "RiallineamentoGiacenza")
        Griglia.ClearSelection()
        ' Flag read by F_PrimoAvvio when it is next activated.
        F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True

        F_MsgBox.Show()
    End Sub

    ''' <summary>
    ''' A zero price clears both purchase prices to NULL. Otherwise the VAT-inclusive price is
    ''' computed in SQL from each article's own ValoreIva, e.g. 10 with ValoreIva 22 gives 10 × 1.22
    ''' = 12.2.
    ''' </summary>
    Public Sub AggiornaPrezzoArticolo(ByVal CodiceArticoloTMP As String, ByVal PrezzoArticoloTMP As Double)
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand

        g_Comando = "UPDATE TabellaArticoli SET "
        If PrezzoArticoloTMP = 0 Then
            g_Comando = g_Comando & "PrezzoAcquisto = Null, "
            g_Comando = g_Comando & "PrezzoAcquistoIvaInclusa = Null "
        Else
            g_Comando = g_Comando & "PrezzoAcquisto = " & Str(PrezzoArticoloTMP) & ", "
            g_Comando = g_Comando & "PrezzoAcquistoIvaInclusa = " & Str(PrezzoArticoloTMP) & " * (1 + ValoreIva / 100) "
        End If
        g_Comando = g_Comando & "WHERE Codice = @Codice "

        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@Codice", CodiceArticoloTMP)
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()
    End Sub

    Private Sub InserimentoVeloceQta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserimentoVeloceQta.Click
        Dim Riga As Integer
        Dim ValoreCodice As String
        Dim RigaSelezionata As Integer

        Dim Risposta As Long

        ' Grid errors while choosing the starting row are ignored; with no selection the walk
        ' starts at row 0 and scrolls to the top.
        On Error Resume Next
        If Griglia.SelectedRows.Count = 0 Then
            RigaSelezionata = 0
            Griglia.FirstDisplayedScrollingRowIndex = 0
            Application.DoEvents()
        Else
            RigaSelezionata = Griglia.CurrentRow.Index
        End If
        On Error GoTo 0

        ' Visits rows in order from the starting row to the end, proposing column 10 formatted to
        ' g_DecimaliQta as the default answer.
        For Riga = RigaSelezionata To Griglia.RowCount - 1
            Griglia.Rows(Riga).Selected = True
            Application.DoEvents()
            ValoreCodice = CStr(Griglia.Rows(Riga).Cells(0).FormattedValue)
            ' Past row 20 the grid scrolls so the current row sits 20 rows below the top, keeping
            ' it visible while the walk advances.
            If Riga > 20 Then Griglia.FirstDisplayedScrollingRowIndex = Riga - 20
            Application.DoEvents()

            F_Password.Titolo.Text = "Inserire quantità effettiva:"
            F_Password.ValoreProposto.Text = FormatNumber(ConvertiInNumero(Griglia.Rows(Riga).Cells(10).FormattedValue), g_DecimaliQta)
            F_Password.AbilitaPasswordChar.Checked = False
            F_Password.ShowDialog()

            ' An empty answer in g_PasswordValore is how the dialog signals stop: the selection is
            ' cleared and the loop ends without saving.
            If g_PasswordValore = "" Then
                ValoreCodice = ""
                Griglia.ClearSelection()
                Application.DoEvents()
                Exit For
            Else
                ' Column 0 supplies the row key passed with the typed value.
                Call InserisciQtaEffettiva(Val(ValoreCodice), g_PasswordValore)
            End If

            ' AggiornaGriglia reloads the grid and would lose the scroll position, so the first
            ' visible row is saved before and restored after.
            Risposta = Griglia.FirstDisplayedScrollingRowIndex
            Call AggiornaGriglia()
            Application.DoEvents()
            Griglia.FirstDisplayedScrollingRowIndex = Risposta
            Application.DoEvents()

            ' Any saved quantity makes a realignment possible again.
            RiallineaMagazzino.Enabled = True
        Next Riga
    End Sub

    Private Sub CalcolaValoreInventario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcolaValoreInventario.Click
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim SelectCriteria As String

        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader

        Me.Cursor = Cursors.WaitCursor

        ' Both branches sum the same Prezzo column; the checkbox only decides whether the two
        ' purchase discounts are applied in cascade. E.g. Prezzo 100, Sconto1 10, Sconto2 5 gives
        ' 100 − 10 = 90, then 90 − 4.5 = 85.5, times QtaEffettiva. NULL discounts count as 0.
        If PrezzoDaListino.Checked = True Then
            'Prezzo al netto degli sconti
            SelectCriteria = "Select sum(((Prezzo - ((Prezzo / 100) * CASE WHEN Sconto1Acquisto IS NULL THEN 0 ELSE Sconto1Acquisto END)) - (((Prezzo - ((Prezzo / 100) * CASE WHEN Sconto1Acquisto IS NULL THEN 0 ELSE Sconto1Acquisto END)) / 100) * CASE WHEN Sconto2Acquisto IS NULL THEN 0 ELSE Sconto2Acquisto END)) * QtaEffettiva) as Somma FROM TabellaRigheInventario where IndiceInventario = " & Val(Indice.Text) & " "
        Else
            'Prezzo di acquisto
            SelectCriteria = "Select sum(Prezzo  * QtaEffettiva) as Somma FROM TabellaRigheInventario where IndiceInventario = " & Val(Indice.Text) & " "
        End If

        MyCommand.CommandText = SelectCriteria
        MyCommand.Connection = ConnessioneDB

        MyReader = MyCommand.ExecuteReader()

        If MyReader.HasRows Then
            MyReader.Read()
            ' SUM returns NULL when the inventory has no rows, which is shown as 0 in the currency
            ' format.
            If Not IsDBNull(MyReader.Item("Somma")) Then
                Valore.Text = FormatNumber(MyReader.Item("Somma"), g_DecimaliValuta) & " €"
            Else
                Valore.Text = FormatNumber("0", g_DecimaliValuta) & " €"
            End If
        End If
        MyReader.Close()

        ' Same total as above, restricted by the extra condition to rows with a positive counted
        ' quantity, so zero and negative quantities do not lower the second figure.
        If PrezzoDaListino.Checked = True Then
            'Prezzo al netto degli sconti
            SelectCriteria = "Select sum(((Prezzo - ((Prezzo / 100) * CASE WHEN Sconto1Acquisto IS NULL THEN 0 ELSE Sconto1Acquisto END)) - (((Prezzo - ((Prezzo / 100) * CASE WHEN Sconto1Acquisto IS NULL THEN 0 ELSE Sconto1Acquisto END)) / 100) * CASE WHEN Sconto2Acquisto IS NULL THEN 0 ELSE Sconto2Acquisto END)) * QtaEffettiva) as Somma FROM TabellaRigheInventario where IndiceInventario = " & Val(Indice.Text) & " "
        Else
            'Prezzo di acquisto
            SelectCriteria = "Select sum(Prezzo  * QtaEffettiva) as Somma FROM TabellaRigheInventario where IndiceInventario = " & Val(Indice.Text) & " "
        End If
        SelectCriteria = SelectCriteria & " and QtaEffettiva > 0 "

        MyCommand.CommandText = SelectCriteria
        MyCommand.Connection = ConnessioneDB

        MyReader = MyCommand.ExecuteReader()

        If MyReader.HasRows Then
            MyReader.Read()
            If Not IsDBNull(MyReader.Item("Somma")) Then
                ValoreArticoliMaggioriDiZero.Text = FormatNumber(MyReader.Item("Somma"), g_DecimaliValuta) & " €"
            Else
                ValoreArticoliMaggioriDiZero.Text = FormatNumber("0", g_DecimaliValuta) & " €"
            End If
        End If
        MyReader.Close()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like quantity quick entry, but proposes the column 4 price formatted to
    ''' g_DecimaliPrezzo, keeps the row key in IndiceSelezione and enables RiallineaPrezzi after
    ''' each saved value.
    ''' </summary>
    Private Sub InserimentoVelocePrezzo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserimentoVelocePrezzo.Click
        Dim Riga As Integer
        Dim RigaSelezionata As Integer
        Dim Risposta As Long

        On Error Resume Next
        If Griglia.SelectedRows.Count = 0 Then
            RigaSelezionata = 0
            Griglia.FirstDisplayedScrollingRowIndex = 0
            Application.DoEvents()
        Else
            RigaSelezionata = Griglia.CurrentRow.Index
        End If
        On Error GoTo 0

        For Riga = RigaSelezionata To Griglia.RowCount - 1
            Griglia.Rows(Riga).Selected = True
            Application.DoEvents()
            IndiceSelezione.Text = CStr(Griglia.Rows(Riga).Cells(0).FormattedValue)
            If Riga > 20 Then Griglia.FirstDisplayedScrollingRowIndex = Riga - 20
            Application.DoEvents()

            F_Password.Titolo.Text = "Inserire Imponibile:"
            F_Password.ValoreProposto.Text = FormatNumber(ConvertiInNumero(Griglia.Rows(Riga).Cells(4).FormattedValue), g_DecimaliPrezzo)
            F_Password.AbilitaPasswordChar.Checked = False
            F_Password.ShowDialog()

            ' Clearing IndiceSelezione on stop also makes a later double-click on the grid do
            ' nothing until a row sets it again.
            If g_PasswordValore = "" Then
                IndiceSelezione.Text = ""
                Griglia.ClearSelection()
                Application.DoEvents()
                Exit For
            Else
                Call InserisciPrezzo(Val(IndiceSelezione.Text), g_PasswordValore)
            End If

            Risposta = Griglia.FirstDisplayedScrollingRowIndex
            Call AggiornaGriglia()
            Application.DoEvents()
            Griglia.FirstDisplayedScrollingRowIndex = Risposta
            Application.DoEvents()

            RiallineaPrezzi.Enabled = True
        Next Riga
    End Sub

    ''' <summary>
    ''' Looks up the article index from the code in column 1 of the current row into the global
    ''' g_IndiceArticolo. The card is then closed and reopened so it loads that article.
    ''' </summary>
    Private Sub Griglia_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.DoubleClick
        If Val(IndiceSelezione.Text) = 0 Then Exit Sub

        g_IndiceArticolo = TrovaIndiceArticoloDaCodice(CStr(Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).Value))
        F_SchedaArticolo.Close()
        F_SchedaArticolo.Show()
    End Sub


    Private Sub Descrizione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Descrizione.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Each of the three search boxes re-runs the grid search on every key release, so the filter
    ''' follows what is typed.
    ''' </summary>
    Private Sub Descrizione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Descrizione.KeyUp
        CercaInGriglia()
    End Sub

    Private Sub Codice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
    End Sub

    Private Sub Codice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Codice.KeyUp
        CercaInGriglia()
    End Sub

    Private Sub CodiceAggiuntivo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceAggiuntivo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
    End Sub

    Private Sub CodiceAggiuntivo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceAggiuntivo.KeyUp
        CercaInGriglia()
    End Sub

End Class
