' Manages the due dates of a document shown in this form: entries are typed in the date and amount
' fields and added to the GrigliaScadenze grid, and grid rows can be removed, edited in a dialog
' or cleared. SalvaRiba turns the grid rows into Riba rows of TabellaRiba. It builds one batched,
' parameterised INSERT per qualifying row after deleting the document's previous rows.
' CaricaParametriPagamento copies the settings of the selected payment code from the cached
' TabellaPagamenti table, including TipoPagamento, which SalvaRiba tests in automatic mode.
' Handlers share the Modificato flag, the NoGrigliaScadenzeClick flag and the globals
' g_DataSelezionata and g_IndiceScadenza.
Imports System
Imports System.Math
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the Riba rows of the current document (keyed by Indice) from the due-date grid,
    ''' using the form's customer, bank and document fields; it returns without writing when rows
    ''' were already exported or printed, or when no due date is of Riba type.
    ''' </summary>
    Public Sub SalvaRiba()
        Dim CmdMySql As MySqlCommand = New MySqlCommand
        Dim DataReader As MySqlDataReader
        Dim i As Integer
        Dim NumRiga As Integer
        Dim MessaggioCausale As String = ""
        Dim ComandoInserimento As String
        Dim Inserisci As Boolean = False
        Dim TrovaCodice As Boolean
        Dim NumeroRiba As Integer = 0
        TrovaCodice = False

        ' A single row flagged EsportataStampata = 1 blocks the whole rebuild, so rows already
        ' exported or printed are never deleted or duplicated by a later save.
        g_Comando = "Select Indice FROM TabellaRiba where IndiceDocumento = " & Val(Indice.Text) & " and EsportataStampata = 1 "
        CmdMySql.CommandText = g_Comando
        CmdMySql.Connection = ConnessioneDB
        DataReader = CmdMySql.ExecuteReader
        If Not DataReader.HasRows Then
            Inserisci = True
        Else
            Inserisci = False
        End If
        ' The reader is closed before any other command runs on the same connection, which allows
        ' only one open reader.
        DataReader.Close()
        If Inserisci Then
            ' All rows of the document are removed first, so saving again replaces the previous
            ' set instead of adding to it.
            g_Comando = "DELETE from TabellaRiba where IndiceDocumento = " & Val(Indice.Text) & " "
            CmdMySql.CommandText = g_Comando
            CmdMySql.Connection = ConnessioneDB
            CmdMySql.ExecuteNonQuery()
            CmdMySql.Dispose()
        End If
        If Not Inserisci Then Exit Sub
        ' Automatic mode needs a TipoPagamento containing "Riba" ("Riba" or "RibaBonifico", as set
        ' by CaricaParametriPagamento) and a non-empty payment code; either failing ends the save.
        If ScadenzeAutomatiche.Checked Then
            If Not TipoPagamento.Text Like "*Riba*" Or CodicePagamento.Text = "" Then Exit Sub
        Else
            ' Manual mode counts the grid rows whose type column contains "Riba"; with none there
            ' is nothing to insert.
            For i = 0 To GrigliaScadenze.RowCount - 1
                If GrigliaScadenze.Rows(i).Cells(NumColPrezzoTotale).FormattedValue Like "*Riba*" Then
                    NumeroRiba = NumeroRiba + 1
                End If
            Next
            If NumeroRiba = 0 Then
                Exit Sub
            End If
        End If
        ' Human-readable reference stored in RiferimentoDocumento on every row, built from type,
        ' number plus series, and the date text.
        MessaggioCausale = TipoDocumento.Text & " N° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text
        ComandoInserimento = ""
        ' In automatic mode every grid row yields an INSERT; in manual mode only rows whose type
        ' contains "Riba". The statements are concatenated, each ending in "); ", and run as one
        ' batch.
        For NumRiga = 0 To GrigliaScadenze.RowCount - 1
            If ScadenzeManuali.Checked Then
                If GrigliaScadenze.Rows(NumRiga).Cells(NumColPrezzoTotale).FormattedValue Like "*Riba*" Then
                    TrovaCodice = True
                Else
                    TrovaCodice = False
                End If
            Else
                TrovaCodice = True
            End If

            If TrovaCodice Then
                ComandoInserimento = ComandoInserimento & "INSERT INTO TabellaRiba (IndiceDocumento, CodiceAnagrafica, RagioneSociale, PartitaIva, " &
                                        "CodiceFiscale, RiferimentoDocumento, " &
                                        " CodicePagamento, Pagamento, DataScadenza, ImportoScadenza, TotaleDocumento, " &
                                        " CodiceBancaPropria, BancaPropria, AgenziaBancaPropria, IbanBancaPropria, BicBancaPropria, " &
                                        "CodicePaeseBancaPropria, CinIbanBancaPropria, CinBancaPropria, AbiBancaPropria, " &
                                        "CabBancaPropria, CCBancaPropria, " &
                                        " BancaCliente, AgenziaBancaCliente, IbanBancaCliente, BicBancaCliente, " &
                                        "CodicePaeseBancaCliente, CinIbanBancaCliente, CinBancaCliente, AbiBancaCliente, " &
                                        "CabBancaCliente, CCBancaCliente, " &
                                        " TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, Cap, Comune, Provincia, " &
                                        "Indirizzo, NumeroScadenza, NoteBancaCliente) "
                ComandoInserimento = ComandoInserimento & "VALUES ("
                ' The document index is written into the text as a number through Val; the other
                ' text values go through ParametroRiba placeholders.
                ComandoInserimento = ComandoInserimento & "" & Val(Indice.Text) & ", "
                ' Each call adds a parameter named after the column and the row, e.g.
                ' "@RagioneSociale_2" for row 2, so the same column in different rows of the batch
                ' has its own parameter on the one command.
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CodiceAnagrafica", CodiceAnagrafica.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "RagioneSociale", RagioneSociale.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "PartitaIva", PartitaIva.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CodiceFiscale", CodiceFiscale.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "RiferimentoDocumento", MessaggioCausale) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CodicePagamento", CodicePagamento.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "Pagamento", Pagamento.Text) & ", "
                ' Due date from grid column 0 and amount from column 1, formatted for MySQL; Str
                ' always writes a dot as decimal separator, whatever the culture.
                ComandoInserimento = ComandoInserimento & "'" & ConvertiInDataPerDBMySQL(DateValue(GrigliaScadenze.Rows(NumRiga).Cells(0).FormattedValue)) & "', "
                ComandoInserimento = ComandoInserimento & "" & Str(ConvertiInNumeroPerDB(GrigliaScadenze.Rows(NumRiga).Cells(1).FormattedValue)) & ", "
                ' The total stored is the net amount to pay, falling back to the document total
                ' when the net is zero.
                If ConvertiInNumero(NettoDaPagare.Text) = 0 Then
                    ComandoInserimento = ComandoInserimento & "" & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "
                Else
                    ComandoInserimento = ComandoInserimento & "" & Str(ConvertiInNumero(NettoDaPagare.Text)) & ", "
                End If
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CodiceBancaPropria", CodiceBanca.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "BancaPropria", Banca.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "AgenziaBancaPropria", Agenzia.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "IbanBancaPropria", Trim(Iban.Text)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "BicBancaPropria", Bic.Text) & ", "
                ' The own-bank IBAN is split by position: characters 1–2 country code, 3–4 IBAN
                ' check digits, 5 CIN, 6–10 ABI, 11–15 CAB, 16–27 account. A short or empty IBAN
                ' gives shorter or empty parts, since Mid returns "" past the end.
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CodicePaeseBancaPropria", Mid(Iban.Text, 1, 2)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CinIbanBancaPropria", Mid(Iban.Text, 3, 2)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CinBancaPropria", Mid(Iban.Text, 5, 1)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "AbiBancaPropria", Mid(Iban.Text, 6, 5)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CabBancaPropria", Mid(Iban.Text, 11, 5)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CCBancaPropria", Mid(Iban.Text, 16, 12)) & ", "
                ' Customer bank data follows the same layout, with the customer IBAN split at the
                ' same positions.
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "BancaCliente", DescrizioneBancaCliente.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "AgenziaBancaCliente", AgenziaBancaCliente.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "IbanBancaCliente", Trim(IbanBancaCliente.Text)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "BicBancaCliente", BicBancaCliente.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CodicePaeseBancaCliente", Mid(IbanBancaCliente.Text, 1, 2)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CinIbanBancaCliente", Mid(IbanBancaCliente.Text, 3, 2)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CinBancaCliente", Mid(IbanBancaCliente.Text, 5, 1)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "AbiBancaCliente", Mid(IbanBancaCliente.Text, 6, 5)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CabBancaCliente", Mid(IbanBancaCliente.Text, 11, 5)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "CCBancaCliente", Mid(IbanBancaCliente.Text, 16, 12)) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "TipoDocumento", TipoDocumento.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "NumeroDocumento", NumeroDocumento.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "SerieDocumento", SerieDocumento.Text) & ", "
                ' The document date is written as a literal, like the due date above.
                ComandoInserimento = ComandoInserimento & "'" & ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) & "', "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "Cap", Cap.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "Comune", Comune.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "Provincia", Provincia.Text) & ", "
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "Indirizzo", Indirizzo.Text) & ", "
                ' NumeroScadenza is "Unica scadenza" when the grid has one row, otherwise the
                ' 1-based grid position, e.g. index 2 gives "3° scadenza". Rows skipped in manual
                ' mode still count in this numbering.
                If GrigliaScadenze.RowCount = 1 Then
                    ComandoInserimento = ComandoInserimento & "'Unica scadenza', "
                Else
                    ComandoInserimento = ComandoInserimento & "'" & ConvertiInStringa(NumRiga + 1) & "° scadenza', "
                End If
                ComandoInserimento = ComandoInserimento & ParametroRiba(CmdMySql, NumRiga, "NoteBancaCliente", NoteBancaCliente.Text) & " "
                ComandoInserimento = ComandoInserimento & "); "
            End If
        Next
        ' The text stays empty only when no row qualified, for example an empty grid in automatic
        ' mode; then no command is sent.
        If ComandoInserimento <> "" Then
            CmdMySql.CommandText = ComandoInserimento
            CmdMySql.Connection = ConnessioneDB
            CmdMySql.ExecuteNonQuery()
            CmdMySql.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Registers Valore on the shared command and returns the placeholder to embed in the SQL text.
    ''' Names stay unique only because callers pass a distinct Nome for each row number.
    ''' </summary>
    Private Function ParametroRiba(ByVal Cmd As MySqlCommand, ByVal NumRiga As Integer, ByVal Nome As String, ByVal Valore As Object) As String
        Dim NomeParametro As String = "@" & Nome & "_" & NumRiga
        Cmd.Parameters.AddWithValue(NomeParametro, Valore)
        Return NomeParametro
    End Function

    ''' <summary>
    ''' Empties the grid and the input fields and sets Modificato so the change is treated as
    ''' unsaved.
    ''' </summary>
    Private Sub CancellaScadenzeVisualizzate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaScadenzeVisualizzate.Click
        GrigliaScadenze.RowCount = 0
        PulisciCampiScadenze()
        Modificato = True
    End Sub

    ''' <summary>
    ''' Adds the typed due date to the grid. Manual mode also rejects a date already in the grid and
    ''' silently ignores a zero or negative amount; automatic mode skips both checks.
    ''' </summary>
    Sub InserisciScadenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciScadenza.Click
        Dim i As Integer
        If Not IsDateCris(DataScadenza.Text) Then
            MsgBox("Attenzione inserire correttamente la data della scadenza!", MsgBoxStyle.Critical)
            DataScadenza.Focus()
            Exit Sub
        End If
        If ScadenzeManuali.Checked Then
            For i = 0 To GrigliaScadenze.RowCount - 1
                ' DateValue compares actual dates, so the same day typed in a different format is
                ' still caught as a duplicate.
                If DateValue(DataScadenza.Text) = DateValue(GrigliaScadenze.Rows(i).Cells(0).FormattedValue) Then
                    MsgBox("Attenzione già esiste una scadenza a questa data!", MsgBoxStyle.Critical)
                    DataScadenza.Focus()
                    Exit Sub
                End If
            Next
            'se l'importo è 0 o negativo esce senza salvare 
            If ConvertiInNumero(ImportoScadenza.Text) <= 0 Then Exit Sub
        End If
        ' The new row gets the date in column 0, the amount rounded to g_DecimaliValuta decimals
        ' in column 1, the code and description in 2 and 3, and the type from TrovaTipoPagamento
        ' in NumColPrezzoTotale, which SalvaRiba matches against "*Riba*".
        GrigliaScadenze.Rows.Add(1)
        GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(0).Value = DataScadenza.Text
        GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(1).Value = FormatNumber(ConvertiInNumero(ImportoScadenza.Text), g_DecimaliValuta)
        ' Automatic mode takes the document's payment; manual mode takes the payment chosen for
        ' this due date.
        If ScadenzeAutomatiche.Checked Then
            GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(2).Value = CodicePagamento.Text
            GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(3).Value = Pagamento.Text
            GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(NumColPrezzoTotale).Value = TrovaTipoPagamento(CodicePagamento.Text)
        Else
            GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(2).Value = CodicePagamentoScadenza.Text
            GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(3).Value = DescrizionePagamentoScadenza.Text
            GrigliaScadenze.Rows(GrigliaScadenze.RowCount - 1).Cells(NumColPrezzoTotale).Value = TrovaTipoPagamento(CodicePagamentoScadenza.Text)
        End If
        Modificato = True

        PulisciCampiScadenze()
        VisualizzaNascondiColonnaModificaScadenza()

        ' The automatic due dates, rebuilt by the totals while a line is typed, leave the focus in the line.
        If Not Righe.ContainsFocus Then DataScadenza.Focus()
        ' Leaves no row highlighted after the add.
        GrigliaScadenze.ClearSelection()
    End Sub

    ''' <summary>
    ''' Opens the calendar with the current text preloaded in g_DataSelezionata and reads the choice
    ''' back from the same global. A non-empty result replaces the field, and focus then moves on to
    ''' the amount.
    ''' </summary>
    Private Sub DataScadenza_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataScadenza.DoubleClick
        ' Errors in the dialog are ignored, so focus still reaches ImportoScadenza.
        On Error Resume Next
        g_DataSelezionata = DataScadenza.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            DataScadenza.Text = g_DataSelezionata
        End If
        ImportoScadenza.Focus()
        On Error GoTo 0
    End Sub

    Private Sub DataScadenza_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataScadenza.LostFocus
        ' Normalises the typed text and clears anything that is still not a valid date, so
        ' InserisciScadenza sees an empty field rather than bad text.
        DataScadenza.Text = ConvertiInDataSenzaMsgbox(DataScadenza.Text)
        If Not IsDateCris(DataScadenza.Text) Then DataScadenza.Text = ""

    End Sub

    ''' <summary>
    ''' Full stop (46) is turned into the decimal comma; Enter (13) moves to the amount field.
    ''' </summary>
    Private Sub DataScadenza_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataScadenza.KeyPress
        Dim codice_ascii As Short
        Dim moneta1 As Integer
        'variable che tiene il valore del tasto premuto
        codice_ascii = Asc(e.KeyChar)
        'se è premuto il punto lo converte in virgola
        If codice_ascii = 46 Then
            e.KeyChar = CChar(",")
        End If
        'seleziona il prossimo elemento se è premuto invio
        If codice_ascii = 13 Then
            e.Handled = True
            ImportoScadenza.Focus()
        End If
        ' Handled is recomputed from the final character: true only for Enter, so the replaced
        ' comma and ordinary keys still reach the box.
        moneta1 = Convert.ToInt32(e.KeyChar)
        e.Handled = (moneta1 = 13)
    End Sub

    Private Sub ImportoScadenza_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoScadenza.GotFocus
        ' Selecting the existing amount lets the next keystroke overwrite it.
        If ImportoScadenza.Text <> "" Then ImportoScadenza.SelectAll()
    End Sub

    ''' <summary>
    ''' The full stop types the decimal comma; Enter moves on to the payment of the due date.
    ''' </summary>
    Private Sub ImportoScadenza_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ImportoScadenza.KeyPress
        If Asc(e.KeyChar) = 46 Then e.KeyChar = ","
        If Asc(e.KeyChar) = 13 Then DescrizionePagamentoScadenza.Focus()
        e.Handled = (Asc(e.KeyChar) = 13)
    End Sub

    ''' <summary>
    ''' Column 5 removes a row (manual mode only, and only when that option is enabled); column 4
    ''' opens the edit dialog. These are the same two columns that get the hand cursor.
    ''' </summary>
    Private Sub GrigliaScadenze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaScadenze.Click
        On Error Resume Next
        ' NoGrigliaScadenzeClick is set after a removal, so a Click raised right after it only
        ' clears the selection. MouseDown resets the flag, so the next real click is handled
        ' normally.
        If NoGrigliaScadenzeClick Then
            GrigliaScadenze.ClearSelection()
            Exit Sub
        End If
        NoGrigliaScadenzeClick = False
        If GrigliaScadenze.CurrentCellAddress.X = 5 And UtilizzaScadenzeManuali.Checked Then
            If Not UtilizzaScadenzeManuali.Enabled Then
                MsgBox("Attenzione, operazione non possibile!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            NoGrigliaScadenzeClick = True
            GrigliaScadenze.Rows.RemoveAt(GrigliaScadenze.CurrentRow.Index)
            Modificato = True
        End If
        If GrigliaScadenze.CurrentCellAddress.X = 4 Then
            ' The dialog learns which due date to edit through g_IndiceScadenza, taken from column
            ' 6 of the clicked row.
            g_IndiceScadenza = Val(GrigliaScadenze.Rows(GrigliaScadenze.CurrentRow.Index).Cells(6).FormattedValue)
            F_InserimentoScadenza.ShowDialog()
            ' After the dialog the grid is reloaded, the lock state of the current mode is
            ' reapplied, and colours, payment state and info grid are refreshed in that order.
            CaricaScadenze()
            If ScadenzeAutomatiche.Checked Then
                BloccaSbloccaScadenzeManualiAutomatiche("Automatica")
            Else
                BloccaSbloccaScadenzeManualiAutomatiche("Manuale")
            End If
            ColoraStatoScadenze()
            ControllaStatoPagamentoDocumento()
            AggiornaGrigliaInfo()
        End If
        GrigliaScadenze.ClearSelection()
        On Error GoTo 0
    End Sub

    Private Sub GrigliaScadenze_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaScadenze.DoubleClick
        On Error Resume Next
        GrigliaScadenze.ClearSelection()
        On Error GoTo 0
    End Sub

    Private Sub GrigliaScadenze_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaScadenze.MouseDown
        ' Every press re-arms the Click handler after a removal, as described there.
        NoGrigliaScadenzeClick = False
    End Sub

    Private Sub GrigliaScadenze_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaScadenze.KeyPress
        Dim codice_ascii As Short
        'variable che tiene il valore del tasto premuto
        codice_ascii = Asc(e.KeyChar)
        ' Esc (27) clears the due-date input fields.
        If codice_ascii = 27 Then
            PulisciCampiScadenze()
        End If

    End Sub

    Private Sub GrigliaScadenze_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaScadenze.KeyDown
        ' Suppressing Enter stops the grid from moving to the next row.
        If e.KeyCode = 13 Then e.SuppressKeyPress = True
    End Sub

    Private Sub IndiceScadenza_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiceScadenza.TextChanged
        On Error Resume Next
        ' Val of an empty or non-numeric text is 0, so the button shows "Inserisci"; any non-zero
        ' index means an existing due date is loaded, and it shows "Modifica".
        If Val(IndiceScadenza.Text) = 0 Then
            InserisciScadenza.Text = "Inserisci"
        Else
            InserisciScadenza.Text = "Modifica"
        End If
        On Error GoTo 0
    End Sub

    Private Sub AnnullaSelezioneScadenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaSelezioneScadenza.Click

        PulisciCampiScadenze()
        DataScadenza.Focus()

    End Sub

    Private Sub GrigliaScadenze_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaScadenze.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaScadenze_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaScadenze.CellMouseMove
        ' Columns 4 and 5 are the edit and delete actions handled in GrigliaScadenze_Click.
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Copies the settings of the payment code in CodicePagamento from the cached TabellaPagamenti
    ''' into the form fields. The fields are cleared first, so an unknown or empty code leaves them
    ''' empty and the document unmarked as paid.
    ''' </summary>
    Public Sub CaricaParametriPagamento()
        Dim ik As Integer
        pagNumeroRate.Text = ""
        pagGiorniTraRate.Text = ""
        pagGiorniDaFineMese.Text = ""
        pagMesiTraRate.Text = ""
        pagDecorrenzaRate.Text = ""
        pagGiorniDaPrimaRata.Text = ""
        pagMesiDaPrimaRata.Text = ""
        PagRipartizioneIva.Text = ""
        TipoPagamento.Text = ""
        ImpostaDocumentoComePagato.Checked = False
        RateDiAgosto.Text = ""
        RateDiDicembre.Text = ""
        GiorniPosticipaAgosto.Text = ""
        GiorniPosticipaDicembre.Text = ""
        For ik = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            ' Codes are compared case-insensitively, so "rb30" matches "RB30".
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("Codice").ToString) = UCase(ConvertiInStringa(CodicePagamento.Text)) Then
                If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("Codice").ToString) = UCase(ConvertiInStringa(CodicePagamento.Text)) Then
                    pagNumeroRate.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("NumeroRate").ToString
                    pagGiorniTraRate.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("MesiTraRatePiuGiorni").ToString
                    pagGiorniDaFineMese.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("DecorrenzaPrimaRataPiuGiorni").ToString
                    pagMesiTraRate.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("MesiTraRate").ToString
                    pagDecorrenzaRate.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("DecorrenzaPrimaRata").ToString
                    pagGiorniDaPrimaRata.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("MesiPrimaRataPiuGiorni").ToString
                    pagMesiDaPrimaRata.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("MesiPrimaRata").ToString
                    PagRipartizioneIva.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("RipartizioneIva").ToString

                    ' Any non-zero numeric value marks the document as paid; an empty or
                    ' non-numeric value counts as 0.
                    ImpostaDocumentoComePagato.Checked = (Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("ImpostaDocumentoComePagato").ToString)) <> 0
                    ' TipoRiba = 1 gives "Riba" and TipoBonificoBancario = 1 gives "Bonifico";
                    ' when both are 1 the last test gives "RibaBonifico". With neither it stays
                    ' empty, so SalvaRiba in automatic mode writes nothing.
                    If Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("TipoRiba").ToString) = 1 Then
                        TipoPagamento.Text = "Riba"
                    End If
                    If Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("TipoBonificoBancario").ToString) = 1 Then
                        TipoPagamento.Text = "Bonifico"
                    End If
                    If Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("TipoRiba").ToString) = 1 And Val(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("TipoBonificoBancario").ToString) = 1 Then
                        TipoPagamento.Text = "RibaBonifico"
                    End If

                    RateDiAgosto.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("RateDiAgosto").ToString
                    RateDiDicembre.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("RateDiDicembre").ToString
                    GiorniPosticipaAgosto.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("GiorniPosticipaAgosto").ToString
                    GiorniPosticipaDicembre.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(ik).Item("GiorniPosticipaDicembre").ToString

                    ' The first matching code wins; later rows with the same code are never read.
                    Exit For
                End If
            End If
        Next
    End Sub

End Class
