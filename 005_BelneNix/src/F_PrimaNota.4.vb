' Runs the cash-journal form: it computes cumulative income, outgoing and balance totals, and it
' creates, updates and deletes rows of TabellaPrimaNota from the input fields. Selecting a grid
' row copies its cells into the input fields. Inserisci_Click then sends those fields as an UPDATE
' when Indice matches a stored row, or as an INSERT otherwise. Every write or delete is followed
' by AggiornaGriglia and then PulisciCampi. The methods share the g_Comando string and the
' ConnessioneDB connection, and the NoGrigliaClick flag lets a delete triggered from the grid
' ignore later grid clicks until the next mouse press. The Enter key moves focus through the entry
' fields, and Enter in Uscite saves the movement.
Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniGenerali
Imports BelneNix.F_Menu
Imports MySql.Data.MySqlClient

Partial Public Class F_PrimaNota
    Inherits System.Windows.Forms.Form

#Region "Funzioni tipiche della Prima Nota"
    ''' <summary>
    ''' Totals have no lower date bound, so they are cumulative up to Al. Opening balances are then
    ''' added by sign: a positive balance goes into income and a negative one into outgoing.
    ''' Example: income 500, outgoing 200 and an opening balance of -100 give outgoing 200 - (-100)
    ''' = 300 and a balance of 200.
    ''' </summary>
    Public Sub CalcolaTotaliStorico()

        'Questa funziona calcola i totali dei dati della griglia, senza tenere in considerazione le selezioni
        Dim ConnessioneComando As New MySqlCommand
        Dim DatiAperti As MySqlDataReader
        Dim i% = 0

        ' The always-true condition indice > 0 lets each optional filter be appended with a
        ' leading " and ".
        g_Comando = "Select sum(Entrate) as SommaDiEntrate, sum(Uscite) as SommaDiUscite from TabellaPrimaNota where indice > 0 "
        If ContoRic.Text <> "" Then g_Comando = g_Comando & " and Conto = @Conto"
        ' The date filter is inclusive and is applied only when Al holds a valid date; the text is
        ' converted to MySQL date form before being concatenated.
        If IsDateCris(Al.Text) Then g_Comando = g_Comando & " and data <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "

        ConnessioneComando.CommandText = g_Comando
        ConnessioneComando.Connection = ConnessioneDB
        If ContoRic.Text <> "" Then ConnessioneComando.Parameters.AddWithValue("@Conto", ContoRic.Text)
        DatiAperti = ConnessioneComando.ExecuteReader()

        ' SUM over zero matching rows still returns one row with NULL values, which the IsDBNull
        ' branches turn into "0"; the outer else covers a result with no rows at all.
        If DatiAperti.HasRows Then
            DatiAperti.Read()

            If Not IsDBNull(DatiAperti.Item("SommaDiEntrate")) Then
                TotaleEntrate.Text = DatiAperti.Item("SommaDiEntrate")
            Else
                TotaleEntrate.Text = "0"
            End If
            If Not IsDBNull(DatiAperti.Item("SommaDiUscite")) Then
                TotaleUscite.Text = DatiAperti.Item("SommaDiUscite")
            Else
                TotaleUscite.Text = "0"
            End If

        Else
            TotaleEntrate.Text = "0"
            TotaleUscite.Text = "0"
        End If
        ' The reader must be closed here because TrovaSaldoInizialeConto opens another reader on
        ' the same connection, and MySql.Data allows only one open reader per connection.
        DatiAperti.Close()

        If ContoRic.Text <> "" Then
            ' Each call to TrovaSaldoInizialeConto runs a separate query with the same arguments,
            ' so up to three queries run for one account.
            If TrovaSaldoInizialeConto(ContoRic.Text, Al.Text) > 0 Then
                TotaleEntrate.Text = ConvertiInNumero(TotaleEntrate.Text) + TrovaSaldoInizialeConto(ContoRic.Text, Al.Text)
            End If
            If TrovaSaldoInizialeConto(ContoRic.Text, Al.Text) < 0 Then
                TotaleUscite.Text = ConvertiInNumero(TotaleUscite.Text) - TrovaSaldoInizialeConto(ContoRic.Text, Al.Text)
            End If
        Else
            ' With no account filter, the opening balances come from column 2 of every
            ' GrigliaConti row, read as formatted text and converted back to numbers; unlike the
            ' single-account path, no date check on those balances happens here.
            While i <= (GrigliaConti.RowCount - 1)
                If ConvertiInNumero(GrigliaConti.Rows(i).Cells(2).FormattedValue) > 0 Then
                    TotaleEntrate.Text = ConvertiInNumero(TotaleEntrate.Text) + ConvertiInNumero(GrigliaConti.Rows(i).Cells(2).FormattedValue)
                End If
                If ConvertiInNumero(GrigliaConti.Rows(i).Cells(2).FormattedValue) < 0 Then
                    TotaleUscite.Text = ConvertiInNumero(TotaleUscite.Text) - ConvertiInNumero(GrigliaConti.Rows(i).Cells(2).FormattedValue)
                End If
                i = i + 1
            End While
        End If


        ' Both totals are rewritten as formatted currency text, and the balance below is computed
        ' by converting those texts back with ConvertiInNumero.
        TotaleEntrate.Text = FormatNumber(ConvertiInNumero(TotaleEntrate.Text), g_DecimaliValuta) & " €"
        TotaleUscite.Text = FormatNumber(ConvertiInNumero(TotaleUscite.Text), g_DecimaliValuta) & " €"

        Saldo.Text = FormatNumber(ConvertiInNumero(TotaleEntrate.Text) - ConvertiInNumero(TotaleUscite.Text), g_DecimaliValuta) & " €"

    End Sub
    ''' <summary>
    ''' Returns SaldoIniziale of the first row found for the account, or 0. When ADataTMP is a valid
    ''' date and DataSaldo is set, the balance counts only if DataSaldo is on or before ADataTMP;
    ''' for example, a DataSaldo later than Al gives 0. A missing account or a NULL SaldoIniziale
    ''' also gives 0.
    ''' </summary>
    Public Function TrovaSaldoInizialeConto(ContoTMP As String, ADataTMP As String) As Double

        'Trova il saldo iniziale del conto passato come parametro

        Dim ConnessioneComando As New MySqlCommand
        Dim Cmd As String
        Dim DatiAperti As MySqlDataReader
        Dim SaldoTMP As Double = 0

        Cmd = "Select * FROM TabellaContiPrimaNota where Conto = @Conto"
        ConnessioneComando.CommandText = Cmd
        ConnessioneComando.Connection = ConnessioneDB
        ConnessioneComando.Parameters.AddWithValue("@Conto", ContoTMP)
        DatiAperti = ConnessioneComando.ExecuteReader()

        If DatiAperti.HasRows Then
            DatiAperti.Read()

            If Not IsDBNull(DatiAperti.Item("SaldoIniziale")) Then
                If IsDateCris(ADataTMP) Then
                    If Not IsDBNull(DatiAperti.Item("DataSaldo")) Then
                        If DateValue(DatiAperti.Item("DataSaldo")) <= DateValue(ADataTMP) Then
                            SaldoTMP = DatiAperti.Item("SaldoIniziale")
                        End If
                    Else
                        SaldoTMP = DatiAperti.Item("SaldoIniziale")
                    End If
                Else
                    SaldoTMP = DatiAperti.Item("SaldoIniziale")
                End If
            End If

        End If
        DatiAperti.Close()

        Return SaldoTMP

    End Function
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

        AggiornaGriglia()

    End Sub
    ''' <summary>
    ''' Rebuilds GrigliaTotali as an unbound grid of two columns with blank headers: a description
    ''' column that fills the width and a 100-pixel, right-aligned amount column using
    ''' g_FormatoValuta. Clearing DataSource and the columns first keeps repeated calls from adding
    ''' duplicate columns.
    ''' </summary>
    Public Sub DimensionaGrigliaTotali()

        'Ridimensiona la griglia dei Totali

        Dim ColonnaDescrizione As New DataGridViewTextBoxColumn
        Dim Colonnaimporto As New DataGridViewTextBoxColumn

        GrigliaTotali.DataSource = Nothing
        GrigliaTotali.RowCount = 1
        GrigliaTotali.CurrentCell = Nothing
        GrigliaTotali.ColumnCount = 0
        GrigliaTotali.Refresh()

        GrigliaTotali.AutoGenerateColumns = False

        ColonnaDescrizione.HeaderText = " "
        ColonnaDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Colonnaimporto.HeaderText = " "
        Colonnaimporto.Width = 100
        Colonnaimporto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonnaimporto.DefaultCellStyle.Format = g_FormatoValuta
        Colonnaimporto.DefaultCellStyle.BackColor = Color.WhiteSmoke

        GrigliaTotali.Columns.Insert(0, ColonnaDescrizione)
        GrigliaTotali.Columns.Insert(1, Colonnaimporto)

        ' Sorting is disabled so the rows stay in the order the caller fills them.
        For i = 0 To GrigliaTotali.ColumnCount - 1
            GrigliaTotali.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next i

    End Sub
#End Region

#Region "Gestione dei MouseUp e Selection Changed della GrigliaTotali"
    ''' <summary>
    ''' Clearing the selection on every mouse-up, and on every selection change below, keeps the
    ''' totals grid display-only with no highlighted cell.
    ''' </summary>
    Private Sub GrigliaTotali_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaTotali.MouseUp

        'Deseleziona la griglia dei totali
        GrigliaTotali.ClearSelection()

    End Sub
    Private Sub GrigliaTotali_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaTotali.SelectionChanged

        'Deseleziona la griglia dei totali
        GrigliaTotali.ClearSelection()

    End Sub
#End Region

#Region "Gestione del KeyPress su campi della Prima Nota"

    Private Sub Data_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Data.KeyPress

        ' Code 13 is Enter; an empty date is filled with today's date before focus moves on to
        ' Conto.
        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True
                If Data.Text = "" Then
                    If IsDateCris(Data.Text) = False Then Data.Text = Now.Date
                End If
                Conto.Focus()
        End Select
        ' Keys.Enter equals 13, so this marks Enter as handled and the key does not reach the text
        ' box.
        If Convert.ToInt32(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If
    End Sub
    Private Sub Conto_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Conto.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13
                ' Enter moves from Conto to DescrizionePagamento; the later check marks the key as
                ' handled.
                DescrizionePagamento.Focus()
        End Select
        If Convert.ToInt32(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If
    End Sub
    Private Sub Descrizione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Descrizione.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True
                Soggetto.Focus()
        End Select
        If Convert.ToInt32(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If

    End Sub
    Private Sub Soggetto_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Soggetto.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13
                Entrate.Focus()
        End Select
        If Convert.ToInt32(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If
    End Sub
    Private Sub Entrate_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Entrate.KeyPress

        ' A typed period (46) is replaced by a comma (44), so the decimal point key enters a comma
        ' separator.
        If Asc(e.KeyChar) = 46 Then e.KeyChar = Chr(44)

        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True
                Uscite.Focus()
        End Select
        If Convert.ToInt32(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        End If

    End Sub
    Private Sub Uscite_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Uscite.KeyPress

        If Asc(e.KeyChar) = 46 Then e.KeyChar = Chr(44)

        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            ' Enter in Uscite saves directly through the insert handler, which completes the
            ' keyboard path Data → Conto → … → Uscite.
            Inserisci_Click("", AcceptButton)
        End If

    End Sub
#End Region

#Region "Subroutine di Inserimento, Modifica, Cancellazione e Pulizia"
    ''' <summary>
    ''' Validates the date and the amount, then decides between UPDATE and INSERT by looking up
    ''' Indice. A zero amount is stored as NULL, and numbers are written with Str, which always uses
    ''' a period as the decimal separator: 12,5 typed becomes " 12.5".
    ''' </summary>
    Private Sub Inserisci_Click(sender As System.Object, e As System.EventArgs) Handles Inserisci.Click

        Dim ConnessioneComando As New MySqlCommand
        Dim NuovoMovimento As Boolean
        Dim DatiAperti As MySqlDataReader

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'Data invalida
        If IsDateCris(Data.Text) = False Then
            MsgBox("Attenzione valorizzare la data in modo corretto!", MsgBoxStyle.Critical)
            Data.Focus()
            Exit Sub
        End If

        'Controlla se è stato valorizzato l'importo della prima nota
        If ConvertiInNumero(Entrate.Text) = 0 And ConvertiInNumero(Uscite.Text) = 0 Then
            MsgBox("Attenzione non è possibile inserire un movimento senza valorizzare l'importo di entrata o uscita!", MsgBoxStyle.Critical)
            Entrate.Focus()
            Exit Sub
        End If

        ' Val of empty or non-numeric text is 0, so a cleared Indice field finds a stored row only
        ' if one has Indice 0, and otherwise leads to an INSERT.
        g_Comando = "Select Indice FROM TabellaPrimaNota where indice = " & Val(Indice.Text) & " "
        ConnessioneComando.CommandText = g_Comando
        ConnessioneComando.Connection = ConnessioneDB
        DatiAperti = ConnessioneComando.ExecuteReader()

        If DatiAperti.HasRows Then

            ' Answering No discards the edit: the fields are cleared and nothing is written.
            If MsgBox("Attenzione modificare il movimento selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                DatiAperti.Close()

                'Pulisce i campi di inserimento dati
                PulisciCampi()

                Exit Sub
            End If


            'Compone il comando SQL per la modifica dei dati
            g_Comando = "UPDATE TabellaPrimaNota SET "
            g_Comando = g_Comando & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "Conto = @Conto, "
            g_Comando = g_Comando & "Descrizione = @Descrizione, "
            g_Comando = g_Comando & "Soggetto = @Soggetto, "
            If ConvertiInNumero(Entrate.Text) = 0 Then
                g_Comando = g_Comando & "Entrate = null, "
            Else
                g_Comando = g_Comando & "Entrate = " & Str(ConvertiInNumero(Entrate.Text)) & ", "
            End If
            If ConvertiInNumero(Uscite.Text) = 0 Then
                g_Comando = g_Comando & "Uscite = null, "
            Else
                g_Comando = g_Comando & "Uscite = " & Str(ConvertiInNumero(Uscite.Text)) & ", "
            End If
            g_Comando = g_Comando & "CodicePagamento = @CodicePagamento, "
            g_Comando = g_Comando & "DescrizionePagamento = @DescrizionePagamento "
            g_Comando = g_Comando & "WHERE Indice = " & Val(Indice.Text) & " "

            'Indica al programma che si tratta della modifica di un dato esistente
            NuovoMovimento = False

        Else

            'Compone il comando SQL per l'inserimento dei dati
            g_Comando = "INSERT INTO TabellaPrimaNota (Data, Conto, Descrizione, Soggetto, Entrate, Uscite, CodicePagamento, DescrizionePagamento)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "@Conto, "
            g_Comando = g_Comando & "@Descrizione, "
            g_Comando = g_Comando & "@Soggetto, "
            If ConvertiInNumero(Entrate.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Entrate.Text)) & ", "
            End If
            If ConvertiInNumero(Uscite.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Uscite.Text)) & ", "
            End If
            g_Comando = g_Comando & "@CodicePagamento, "
            g_Comando = g_Comando & "@DescrizionePagamento "
            g_Comando = g_Comando & ")"

            'Indica al programma che si tratta dell'inserimento di un nuovo dato
            NuovoMovimento = True

        End If

        ' The lookup reader is closed before ExecuteNonQuery reuses the same connection.
        DatiAperti.Close()

        'Scrive il nuovo dato nel Database
        ConnessioneComando.CommandText = g_Comando
        ConnessioneComando.Connection = ConnessioneDB
        ' The parameters are cleared because this command object already ran the lookup; both
        ' statements use the same five named parameters.
        ConnessioneComando.Parameters.Clear()
        ConnessioneComando.Parameters.AddWithValue("@Conto", Conto.Text)
        ConnessioneComando.Parameters.AddWithValue("@Descrizione", Descrizione.Text)
        ConnessioneComando.Parameters.AddWithValue("@Soggetto", Soggetto.Text)
        ConnessioneComando.Parameters.AddWithValue("@CodicePagamento", CodicePagamento.Text)
        ConnessioneComando.Parameters.AddWithValue("@DescrizionePagamento", DescrizionePagamento.Text)
        ConnessioneComando.ExecuteNonQuery()
        ConnessioneComando.Dispose()

        'Registrazione Log Operazioni
        If g_DisabilitaLogOperazioni = False Then
            If NuovoMovimento = True Then
                ' The log text reads the input fields, so it must run before PulisciCampi empties
                ' them.
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione manuale movimento di prima nota (" & Data.Text & " - " & Descrizione.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica manuale movimento di prima nota (ID: " & Indice.Text & ")", False)
            End If
        End If

        AggiornaGriglia()

        'Pulisce i campi di inserimento dati
        PulisciCampi()
        Data.Focus()

    End Sub
    ''' <summary>
    ''' Copies the current row into the input fields: column 0 is the index, columns 4 to 11 are the
    ''' data fields, and column 3 holds an image assigned as-is. On Error Resume Next makes any
    ''' failing step be skipped silently.
    ''' </summary>
    Private Sub Griglia_Click(sender As Object, e As System.EventArgs) Handles Griglia.Click

        On Error Resume Next

        ' A grid with at most one column has not been laid out with the journal columns yet, so
        ' nothing is read.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        If NoGrigliaClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If

        Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
        Data.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).FormattedValue
        Conto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue
        CodicePagamento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).FormattedValue
        DescrizionePagamento.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(7).FormattedValue
        Descrizione.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(8).FormattedValue
        Soggetto.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(9).FormattedValue
        Entrate.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(10).FormattedValue
        Uscite.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(11).FormattedValue
        Immagine.Image = Griglia.Rows(Griglia.CurrentRow.Index).Cells(3).Value

        NoGrigliaClick = False

        Dim ColoneRighe As System.Drawing.Point = Griglia.CurrentCellAddress
        ' A click in column 12 deletes the row. NoGrigliaClick is then set so that the selection
        ' changes caused by the refresh do not copy a row back into the cleared fields.
        If ColoneRighe.X = 12 Then
            CancellaMovimento()
            NoGrigliaClick = True
        End If

        On Error GoTo 0

    End Sub
    Private Sub Griglia_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub Griglia_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove

        ' The hand cursor marks column 12 as the clickable delete column; CellMouseLeave restores
        ' the default cursor.
        If e.ColumnIndex = 12 Then Me.Cursor = Cursors.Hand Else Me.Cursor = Cursors.Default

    End Sub
    Private Sub Griglia_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown

        ' A real mouse press re-enables grid clicks after a delete has set NoGrigliaClick.
        NoGrigliaClick = False

    End Sub
    Private Sub Griglia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress

        Select Case Asc(e.KeyChar)
            ' Esc (27) clears the input fields.
            Case 27
                PulisciCampi()
        End Select


    End Sub
    Private Sub Griglia_KeyDown(sender As Object, e As KeyEventArgs) Handles Griglia.KeyDown

        ' Suppressing Enter stops the DataGridView from moving to the next row.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True

    End Sub
    Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged

        If Griglia.SelectedRows.Count > 0 Then
            ' With rows selected, Griglia_Click is passed to ClickDaSelezione as a callback; with
            ' none, the fields are cleared only when SelezioneInSpostamento returns False.
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampi()
        End If

    End Sub
    Private Sub Griglia_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick

        'Nel caso di click su una colonna pulisce i campi
        PulisciCampi()

    End Sub
    ''' <summary>
    ''' Deletes the movement whose Indice is shown. The confirmation defaults to No through
    ''' DefaultButton2. The log entry uses the field values, which are still filled in, and then the
    ''' grid is refreshed and the fields are cleared.
    ''' </summary>
    Public Sub CancellaMovimento()

        Dim ConnessioneComando As New MySqlCommand

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Val returns 0 for an empty Indice, which means no row is selected.
        If Val(Indice.Text) = 0 Then
            MsgBox("Attenzione selezionare il movimento da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare il movimento selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            PulisciCampi()
            Exit Sub
        End If

        'Compone il comando SQL per la cancellazione dei dati
        g_Comando = "DELETE from TabellaPrimaNota where indice = " & Val(Indice.Text)

        'Scrive il nuovo dato nel Database
        ConnessioneComando.CommandText = g_Comando
        ConnessioneComando.Connection = ConnessioneDB
        ConnessioneComando.ExecuteNonQuery()
        ConnessioneComando.Dispose()

        'Registrazione Log Operazioni
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione manuale movimento di prima nota (ID: " & Indice.Text & " - Data: " & Data.Text & " - Conto: " & Conto.Text & " - Entrate: " & Entrate.Text & " - Uscite: " & Uscite.Text & ")", False)
        End If

        AggiornaGriglia()

        'Pulisce i campi di inserimento dati
        PulisciCampi()

    End Sub
#End Region

#Region " Funzione Calendario immissione manuale "
    ''' <summary>
    ''' The current text is passed to F_Calendario through g_DataSelezionata and read back after the
    ''' dialog closes; an empty value leaves Data unchanged.
    ''' </summary>
    Private Sub Data_DoubleClick(sender As Object, e As EventArgs) Handles Data.DoubleClick

        'Funziona solo nel caso di scrittura manuale della data
        'In ingresso passo la data del campo per avere il giorno già selezionato nel Calendario

        On Error Resume Next

        g_DataSelezionata = Data.Text

        F_Calendario.ShowDialog()

        'Dopo aver chiuso il calendario imposto la data selezionata dall'utente, solo se valida
        If g_DataSelezionata <> "" Then Data.Text = g_DataSelezionata

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Normalizing on focus loss means Data holds either a valid date or an empty string, which the
    ''' Enter handler and Inserisci_Click then check.
    ''' </summary>
    Private Sub Data_LostFocus(sender As Object, e As EventArgs) Handles Data.LostFocus

        Data.Text = ConvertiInData(Data.Text)
        If IsDateCris(Data.Text) = False Then Data.Text = ""

    End Sub
#End Region

#Region "Gestione della pulizia di alcuni campi"
    ''' <summary>
    ''' Resets the account-editing fields, re-enables NomeConto and clears the GrigliaConti
    ''' selection.
    ''' </summary>
    Public Sub PulisciCampiConti()

        IndiceConto.Text = ""
        NomeConto.Text = ""
        SaldoInizialeConto.Text = ""
        DataSaldoConto.Text = ""
        NomeConto.Enabled = True
        GrigliaConti.ClearSelection()

    End Sub
#End Region

End Class
