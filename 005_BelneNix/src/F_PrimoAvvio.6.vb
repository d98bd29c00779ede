' Fills the start-up form's dashboard grids from MySQL: due debits and credits, articles under
' minimum stock for the chosen warehouse, memos, and the latest documents. Each filler empties its
' grid with errors ignored, builds the columns through its Dimensiona routine only when the grid
' has none, composes the query into the shared g_Comando and runs it on the shared ConnessioneDB.
' Rows are added one per record, and odd rows get a WhiteSmoke background. Each reader is closed
' before the next query runs, because a MySQL connection allows only one open reader at a time. A
' month/year expiry test and a resize handler that redraws the form complete the file.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form


    Public Sub InserisciScadenzeInGriglia()

        Dim Comando As New MySqlClient.MySqlCommand
        Dim MyRs As MySqlClient.MySqlDataReader
        ' One counter serves both loops below, so credit rows continue after the debit rows and
        ' the alternating shading carries on without restarting.
        Dim NumeroRiga As Integer = 0


        ' ****** RIMETTO LA GRIGLIA VUOTA (per evitare che mi riinserisca qeulco già presente) ******
        On Error Resume Next
        ' Errors are ignored while unbinding and emptying, so a grid that is not bound, or is
        ' already empty, does not stop the refresh.
        GrigliaScadenze.DataSource = Nothing
        GrigliaScadenze.RowCount = 0
        On Error GoTo 0

        ' Columns are created only on the first call; later calls reuse them and only replace the
        ' rows.
        If GrigliaScadenze.ColumnCount = 0 Then
            DimensionaGrigliaScadenze()
        End If
        ' Debit window has no lower bound, so overdue items appear together with those due within
        ' seven days (today the 10th gives up to the 17th). Only open, visible rows with a Dare
        ' amount are read, by date and then newest Indice first, capped at 5000.
        g_Comando = "Select * from TabellaScadenze where data <= '" & ConvertiInDataPerDBMySQL(DateAdd(DateInterval.Day, 7, Now.Date)) & "' and Dare IS NOT NULL and aperta = 1 and Visibile = 1 order by data, Indice Desc LIMIT 5000"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MyRs = Comando.ExecuteReader()
        If MyRs.HasRows Then

            ' MI LEGGO LE SCADENZE A DARE 
            Do While MyRs.Read
                ' NumeroRiga equals the index of the row just added only because the grid was
                ' emptied at the start.
                GrigliaScadenze.Rows.Add()

                GrigliaScadenze.Rows(NumeroRiga).Cells(0).Value = MyRs.Item("Indice")
                GrigliaScadenze.Rows(NumeroRiga).Cells(1).Value = "Debito"
                GrigliaScadenze.Rows(NumeroRiga).Cells(2).Value = FormatDateTime(MyRs.Item("Data"), DateFormat.ShortDate)
                GrigliaScadenze.Rows(NumeroRiga).Cells(3).Value = MyRs.Item("Anagrafica")
                GrigliaScadenze.Rows(NumeroRiga).Cells(4).Value = FormatNumber(MyRs.Item("Dare"), g_DecimaliValuta)
                ' A null residual means nothing has been paid yet, so the full Dare amount is
                ' shown as still owed.
                If Not IsDBNull(MyRs.Item("ResiduoDaPagare")) Then
                    GrigliaScadenze.Rows(NumeroRiga).Cells(5).Value = FormatNumber(MyRs.Item("ResiduoDaPagare"), g_DecimaliValuta)
                Else
                    GrigliaScadenze.Rows(NumeroRiga).Cells(5).Value = FormatNumber(MyRs.Item("Dare"), g_DecimaliValuta)
                End If
                ' Original amount in grey, outstanding residual in dark red, which marks the row
                ' as a debit.
                GrigliaScadenze.Item(4, NumeroRiga).Style.ForeColor = Color.Gray
                GrigliaScadenze.Item(5, NumeroRiga).Style.ForeColor = Color.FromArgb(192, 0, 0)

                ' Rows 1, 3, 5... are shaded, giving alternating stripes.
                If NumeroRiga Mod 2 <> 0 Then
                    GrigliaScadenze.Rows(NumeroRiga).DefaultCellStyle.BackColor = Color.WhiteSmoke
                End If
                NumeroRiga = NumeroRiga + 1
            Loop

        End If

        ' Must be closed before the same connection runs the credit query.
        MyRs.Close()


        ' Credits differ from debits: the window ends today rather than seven days ahead, and
        ' there is no Visibile filter.
        g_Comando = "Select * from TabellaScadenze where data <= '" & ConvertiInDataPerDBMySQL(Now.Date) & "' and avere IS NOT NULL and aperta = 1 order by data, Indice Desc LIMIT 5000"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MyRs = Comando.ExecuteReader()
        If MyRs.HasRows Then

            ' MI LEGGO LE SCADENZE AD AVERE 
            Do While MyRs.Read
                GrigliaScadenze.Rows.Add()

                GrigliaScadenze.Rows(NumeroRiga).Cells(0).Value = MyRs.Item("Indice")
                GrigliaScadenze.Rows(NumeroRiga).Cells(1).Value = "Credito"
                GrigliaScadenze.Rows(NumeroRiga).Cells(2).Value = FormatDateTime(MyRs.Item("Data"), DateFormat.ShortDate)
                GrigliaScadenze.Rows(NumeroRiga).Cells(3).Value = MyRs.Item("Anagrafica")
                GrigliaScadenze.Rows(NumeroRiga).Cells(4).Value = FormatNumber(MyRs.Item("Avere"), g_DecimaliValuta)
                If Not IsDBNull(MyRs.Item("ResiduoDaPagare")) Then
                    GrigliaScadenze.Rows(NumeroRiga).Cells(5).Value = FormatNumber(MyRs.Item("ResiduoDaPagare"), g_DecimaliValuta)
                Else
                    GrigliaScadenze.Rows(NumeroRiga).Cells(5).Value = FormatNumber(MyRs.Item("Avere"), g_DecimaliValuta)
                End If
                GrigliaScadenze.Item(4, NumeroRiga).Style.ForeColor = Color.Gray
                ' Green residual marks the row as a credit.
                GrigliaScadenze.Item(5, NumeroRiga).Style.ForeColor = Color.Green

                If NumeroRiga Mod 2 <> 0 Then
                    GrigliaScadenze.Rows(NumeroRiga).DefaultCellStyle.BackColor = Color.WhiteSmoke
                End If
                NumeroRiga = NumeroRiga + 1
            Loop

        End If

        MyRs.Close()

        ' Leaves no row highlighted after the refresh.
        GrigliaScadenze.ClearSelection()
    End Sub


    ''' <summary>
    ''' Lists articles of the selected warehouse whose available stock is below the minimum, with a
    ''' suggested order quantity, filtered by the search fields.
    ''' </summary>
    Public Sub InserisciArticoliSottoScorta()

        Dim Comando As New MySqlClient.MySqlCommand
        Dim MyRs As MySqlClient.MySqlDataReader
        Dim NumeroRiga As Integer = 0
        Dim QtaInMagazzino, OrdinatiCliente, OrdinatiFornitore, ScortaMinima As Double
        Dim QuantitaOrdinare, PrezzoAcquisto, QuantitaRiordino As Double

        ' ****** RIMETTO LA GRIGLIA VUOTA (per evitare che mi riinserisca qeulco già presente) ******
        On Error Resume Next
        GrigliaSottoScorta.DataSource = Nothing
        GrigliaSottoScorta.RowCount = 0
        GrigliaSottoScorta.Refresh()
        On Error GoTo 0

        ' ****** CONTROLLO SE HO SELEZIONATO IL MAGAZZINO (gestione multimagazzino) ******
        If CodiceMagazzino.Text = "" Then
            Exit Sub
        End If
        ' The code is appended to column names (code 01 gives QtaMagazzino01 and Magazzino01), so
        ' anything other than letters, digits and underscore ends the routine with the grid empty.
        If Not System.Text.RegularExpressions.Regex.IsMatch(CodiceMagazzino.Text, "^[A-Za-z0-9_]+$") Then
            Exit Sub
        End If

        If GrigliaSottoScorta.ColumnCount = 0 Then
            DimensionaGrigliaSottoScorta()
        End If


        ' Starting values only; every one of these is reassigned for each record read.
        QtaInMagazzino = 0
        OrdinatiFornitore = 0
        OrdinatiCliente = 0
        ScortaMinima = 0
        QuantitaRiordino = 0
        PrezzoAcquisto = 0
        QuantitaOrdinare = 0


        ' ESTRAGGO GLI ARTICOLI SOTTO SCORTA
        '****************************************************************************************
        g_Comando = "Select MIN(Indice) as Indice, MIN(Codice) as Codice, MIN(Descrizione255) as Descrizione255, " & _
                "MIN(UM) as UM, MIN(PrezzoAcquisto) as PrezzoAcquisto, MIN(ScortaMinima) as ScortaMinima, " & _
                "MIN(QuantitaRiordino) as QuantitaRiordino, " & _
                "MIN(CASE WHEN QtaMagazzino" & CodiceMagazzino.Text & " IS NULL THEN 0 ELSE QtaMagazzino" & CodiceMagazzino.Text & " END) as PrimoDiQtaMagazzino, " & _
                "MIN(CASE WHEN Qta IS NULL THEN 0 ELSE Qta END) as PrimoDiQtaTotale, " & _
                "SUM(CASE WHEN QtaMagazzino" & CodiceMagazzino.Text & " IS NULL THEN 0 ELSE QtaMagazzino" & CodiceMagazzino.Text & " END) as SommaDiQtaMagazzino, " & _
                "MIN(CASE WHEN OrdinatiPerCliente IS NULL THEN 0 ELSE OrdinatiPerCliente END) as PrimoDiOrdinatiPerCliente, " & _
                "MIN(CASE WHEN OrdinatiAFornitore IS NULL THEN 0 ELSE OrdinatiAFornitore END) as PrimoDiOrdinatiAFornitore, " & _
                "MIN(ArticoloAttivo) as PrimoDiArticoloAttivo " & _
                "From TabellaArticoli " & _
                "WHERE ArticoloAttivo = 1 and NonMovimentaMagazzino = 0 and Magazzino" & CodiceMagazzino.Text & " = 1" & _
                " and ScortaMinima IS NOT NULL and ScortaMinima > 0" & _
                " and ((CASE WHEN QtaMagazzino" & CodiceMagazzino.Text & " IS NULL THEN 0 ELSE QtaMagazzino" & CodiceMagazzino.Text & " END) " & _
                "- (CASE WHEN OrdinatiPerCliente IS NULL THEN 0 ELSE OrdinatiPerCliente END)" & _
                " + (CASE WHEN OrdinatiAFornitore IS NULL THEN 0 ELSE OrdinatiAFornitore END) < ScortaMinima) "

        ' The query above keeps active articles that move stock, are enabled in this warehouse and
        ' have a positive minimum, and whose available quantity (stock minus customer orders plus
        ' supplier orders, nulls as 0) is below it. Stock 4, customer 3, supplier 5 gives 6, so a
        ' minimum of 10 selects the article. The search modes below are checked independently.
        ' When none is ticked, code and description do not filter.
        If CercaIniziali.Checked = True Then
            ' *********** CERCA SE INIZIA CON (codice) ***************
            If Codice.Text <> "" Then
                ' Prefix match: the field's first Len(text) characters must equal the text, so AB
                ' matches AB123 but not XAB.
                g_Comando = g_Comando & " and left(Codice, " & Len(Codice.Text) & ") = '" & ConvertiInStringa(Codice.Text) & "' "
            End If
            ' *********** CERCA SE INIZIA CON (descrizione) ***************
            If Descrizione.Text <> "" Then
                g_Comando = g_Comando & " and left(Descrizione255, " & Len(Descrizione.Text) & ") = '" & ConvertiInStringa(Descrizione.Text) & "' "
            End If
        End If

        If CercaInQualunqueParte.Checked = True Then
            ' *********** CERCA IN QUALUNQUE PARTE DEL CAMPO (codice) ***************
            If Codice.Text <> "" Then
                ' Substring match through LIKE with wildcards on both sides.
                g_Comando = g_Comando & " and Codice like '%" & ConvertiInStringa(Codice.Text) & "%' "
            End If
            ' *********** CERCA IN QUALUNQUE PARTE DEL CAMPO (descrizione) ***************
            If Descrizione.Text <> "" Then
                g_Comando = g_Comando & " and Descrizione255 like '%" & ConvertiInStringa(Descrizione.Text) & "%' "
            End If
        End If

        If CercaEsatta.Checked = True Then
            ' *********** CERCA ESATTA (codice) ***************
            If Codice.Text <> "" Then
                ' Exact match on the whole field.
                g_Comando = g_Comando & " and Codice = '" & ConvertiInStringa(Codice.Text) & "' "
            End If
            ' *********** CERCA ESATTA (descrizione) ***************
            If Descrizione.Text <> "" Then
                g_Comando = g_Comando & " and Descrizione255 = '" & ConvertiInStringa(Descrizione.Text) & "' "
            End If
        End If


        ' *********** CAMPI LIBERI *********** 
        If Campo1.Text <> "" Then
            ' Each non-empty free field adds an exact-match condition, joined with AND to
            ' everything before.
            g_Comando = g_Comando & " and Campo1 = '" & ConvertiInStringa(Campo1.Text) & "' "
        End If
        If Campo2.Text <> "" Then
            g_Comando = g_Comando & " and Campo2 = '" & ConvertiInStringa(Campo2.Text) & "' "
        End If
        If Campo3.Text <> "" Then
            g_Comando = g_Comando & " and Campo3 = '" & ConvertiInStringa(Campo3.Text) & "' "
        End If
        If Campo4.Text <> "" Then
            g_Comando = g_Comando & " and Campo4 = '" & ConvertiInStringa(Campo4.Text) & "' "
        End If


        ' Grouping by Indice gives one row per article, which is why every column above is wrapped
        ' in MIN or SUM.
        g_Comando = g_Comando & " Group BY Indice "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MyRs = Comando.ExecuteReader()
        If MyRs.HasRows Then

            Do While MyRs.Read

                ' MI PRENDO LE QUANTITA' ORDINATE DA CLIENTE, DA FORNITORE E IN MAGAZZINO
                If IsDBNull(MyRs.Item("SommaDiQtaMagazzino")) = False Then
                    QtaInMagazzino = MyRs.Item("SommaDiQtaMagazzino")
                Else
                    QtaInMagazzino = 0
                End If
                If IsDBNull(MyRs.Item("PrimoDiOrdinatiAFornitore")) = False Then
                    OrdinatiFornitore = MyRs.Item("PrimoDiOrdinatiAFornitore")
                Else
                    OrdinatiFornitore = 0
                End If
                If IsDBNull(MyRs.Item("PrimoDiOrdinatiPerCliente")) = False Then
                    OrdinatiCliente = MyRs.Item("PrimoDiOrdinatiPerCliente")
                Else
                    OrdinatiCliente = 0
                End If
                If IsDBNull(MyRs.Item("ScortaMinima")) = False Then
                    ScortaMinima = MyRs.Item("ScortaMinima")
                Else
                    ScortaMinima = 0
                End If
                If IsDBNull(MyRs.Item("QuantitaRiordino")) = False Then
                    QuantitaRiordino = MyRs.Item("QuantitaRiordino")
                Else
                    QuantitaRiordino = 0
                End If

                If IsDBNull(MyRs.Item("PrezzoAcquisto")) = False Then
                    PrezzoAcquisto = MyRs.Item("PrezzoAcquisto")
                Else
                    PrezzoAcquisto = 0
                End If

                ' Suggested order: the shortfall below minimum plus the reorder quantity. Minimum
                ' 10, stock 4, supplier 5, customer 3, reorder 20 gives 10-4-5+3+20 = 24.
                QuantitaOrdinare = ScortaMinima - QtaInMagazzino - OrdinatiFornitore + OrdinatiCliente + QuantitaRiordino

                ' Only a positive suggestion adds a row; other records are skipped without
                ' advancing NumeroRiga.
                If QuantitaOrdinare > 0 Then

                    GrigliaSottoScorta.Rows.Add()

                    GrigliaSottoScorta.Rows(NumeroRiga).Cells(0).Value = MyRs.Item("Indice")
                    GrigliaSottoScorta.Rows(NumeroRiga).Cells(1).Value = MyRs.Item("Codice")
                    GrigliaSottoScorta.Rows(NumeroRiga).Cells(2).Value = MyRs.Item("Descrizione255")
                    GrigliaSottoScorta.Rows(NumeroRiga).Cells(3).Value = MyRs.Item("UM")

                    ' Quantities use g_DecimaliQta, while the purchase price uses
                    ' g_DecimaliPrezzo.
                    GrigliaSottoScorta.Rows(NumeroRiga).Cells(4).Value = FormatNumber(QtaInMagazzino, g_DecimaliQta)
                    GrigliaSottoScorta.Rows(NumeroRiga).Cells(5).Value = FormatNumber(ScortaMinima, g_DecimaliQta)
                    GrigliaSottoScorta.Rows(NumeroRiga).Cells(6).Value = FormatNumber(QuantitaOrdinare, g_DecimaliQta)
                    GrigliaSottoScorta.Rows(NumeroRiga).Cells(7).Value = FormatNumber(PrezzoAcquisto, g_DecimaliPrezzo)


                    If NumeroRiga Mod 2 <> 0 Then
                        GrigliaSottoScorta.Rows(NumeroRiga).DefaultCellStyle.BackColor = Color.WhiteSmoke
                    End If
                    NumeroRiga = NumeroRiga + 1
                Else

                End If

            Loop
        Else

            ' RIMETTO LA GRIGLIA VUOTA 
            On Error Resume Next
            ' No matching articles: the grid is emptied again, with errors ignored as at the
            ' start.
            GrigliaSottoScorta.DataSource = Nothing
            GrigliaSottoScorta.RowCount = 0
            GrigliaSottoScorta.Refresh()
            On Error GoTo 0
        End If
        MyRs.Close()

    End Sub


    ''' <summary>
    ''' Loads memos into GrigliaMemo. It marks memos not yet done and flags the Memo tab when any of
    ''' them is due today or earlier.
    ''' </summary>
    Public Sub InserisciMemo()
        Dim Comando As New MySqlClient.MySqlCommand
        Dim MyRs As MySqlClient.MySqlDataReader
        Dim NumeroRiga As Integer = 0
        ' Local, so it starts False on every call. It becomes True once any not-done memo is dated
        ' today or earlier.
        Dim GiaScaduto As Boolean
        Dim myDate As DateTime

        ' ****** RIMETTO LA GRIGLIA VUOTA (per evitare che mi riinserisca qeulco già presente) ******
        On Error Resume Next
        GrigliaMemo.DataSource = Nothing
        GrigliaMemo.RowCount = 0
        GrigliaMemo.Refresh()
        On Error GoTo 0


        If GrigliaMemo.ColumnCount = 0 Then
            DimensionaGrigliaMemo()
        End If

        g_Comando = "Select * From TabellaMemo "

        ' The two filter options each add a WHERE clause. With neither ticked, every memo is
        ' listed.
        If SoloMemoDaEseguire.Checked = True Then
            g_Comando = g_Comando & " Where Eseguita = 0 "
        End If

        If SoloMemoEseguite.Checked = True Then
            g_Comando = g_Comando & " Where Eseguita = 1 "
        End If

        ' No leading space here, so this relies on the trailing space left by the pieces before
        ' it.
        g_Comando = g_Comando & "Order by Data, Indice "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MyRs = Comando.ExecuteReader()
        If MyRs.HasRows Then

            ' MI LEGGO I MEMO 
            Do While MyRs.Read

                ' Rows are addressed through RowCount - 1, the row just appended, instead of
                ' NumeroRiga.
                GrigliaMemo.Rows.Add(1)
                GrigliaMemo.Rows(GrigliaMemo.RowCount - 1).Cells(0).Value = MyRs.Item("Indice")
                GrigliaMemo.Rows(GrigliaMemo.RowCount - 1).Cells(1).Value = FormatDateTime(MyRs.Item("Data"), DateFormat.ShortDate)
                GrigliaMemo.Rows(GrigliaMemo.RowCount - 1).Cells(2).Value = MyRs.Item("Descrizione")


                ' **** MEMO CON ALLEGATO ***
                If Val(MyRs.Item("NumeroAllegati")) = 0 Then
                    GrigliaMemo.Rows(GrigliaMemo.RowCount - 1).Cells(3).Value = ImmagineAllegatoBianca.Image
                Else
                    GrigliaMemo.Rows(GrigliaMemo.RowCount - 1).Cells(3).Value = ImmagineAllegato.Image
                End If


                GrigliaMemo.Rows(GrigliaMemo.RowCount - 1).Cells(4).Value = MyRs.Item("Eseguita")
                ' Column 6 keeps the attachment count; column 5 is not filled here.
                GrigliaMemo.Rows(GrigliaMemo.RowCount - 1).Cells(6).Value = MyRs.Item("NumeroAllegati")

                ' Not-done memos get their date in bold dark red.
                If MyRs.Item("Eseguita") = 0 Then
                    GrigliaMemo.Item(1, GrigliaMemo.RowCount - 1).Style.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
                    GrigliaMemo.Item(1, GrigliaMemo.RowCount - 1).Style.ForeColor = Color.FromArgb(192, 0, 0)

                    myDate = DateValue(MyRs.Item("Data"))
                    ' A date not after today counts as due, so a memo dated today already sets the
                    ' flag.
                    If Not myDate > Now.Date Then
                        ' **** SCADUTO ***
                        GiaScaduto = True

                    End If


                End If


                ' On shaded rows a memo without attachments gets the second blank image instead of
                ' the first.
                If NumeroRiga Mod 2 <> 0 Then
                    GrigliaMemo.Rows(NumeroRiga).DefaultCellStyle.BackColor = Color.WhiteSmoke

                    ' **** MEMO CON ALLEGATO ***
                    If Val(MyRs.Item("NumeroAllegati")) = 0 Then
                        GrigliaMemo.Rows(GrigliaMemo.RowCount - 1).Cells(3).Value = ImmagineAllegatoBianca2.Image
                    End If

                End If

                NumeroRiga = NumeroRiga + 1

            Loop


        End If

        MyRs.Close()

        ' ********** COLORE DELLA TAB IN CASO DI SCADENZA (dei memo) **********
        If GiaScaduto = True Then
            ' When any memo is due, the tab shows image 0 with shorter leading padding. Otherwise
            ' the image is removed (-1) and the wider padding restored.
            PanelInfo.TabPages("TabPageMemo").ImageIndex = 0
            PanelInfo.TabPages("TabPageMemo").Text = "  Memo      "
        Else
            PanelInfo.TabPages("TabPageMemo").ImageIndex = -1
            PanelInfo.TabPages("TabPageMemo").Text = "      Memo      "
        End If

        On Error Resume Next
        ' Scrolls so the last two rows are in view; errors from scrolling are ignored.
        If GrigliaMemo.RowCount > 2 Then
            GrigliaMemo.FirstDisplayedScrollingRowIndex = GrigliaMemo.RowCount - 2
        End If
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Shows the 100 most recent documents by Indice. A closing link-style row is added when that
    ''' limit may have cut off older ones.
    ''' </summary>
    Public Sub InserisciUltimiDocumentiInGriglia()

        Dim Comando, ComandoDettaglio As New MySqlClient.MySqlCommand
        Dim MyRs As MySqlClient.MySqlDataReader
        Dim NumeroRiga As Integer = 0

        ' ****** RIMETTO LA GRIGLIA VUOTA (per evitare che mi riinserisca qeulco già presente) ******
        On Error Resume Next
        GrigliaUltimiDocumenti.DataSource = Nothing
        GrigliaUltimiDocumenti.RowCount = 0
        On Error GoTo 0

        If GrigliaUltimiDocumenti.ColumnCount = 0 Then
            DimensionaGrigliaUltimiDocumenti()
        End If

        ' Highest Indice first, so the newest documents head the list.
        g_Comando = "Select * FROM TabellaDocumenti ORDER BY Indice DESC LIMIT 100"

        ComandoDettaglio.CommandText = g_Comando
        ComandoDettaglio.Connection = ConnessioneDB
        ' ComandoDettaglio runs this query; the reader is closed below before anything else uses
        ' the connection.
        MyRs = ComandoDettaglio.ExecuteReader()
        If MyRs.HasRows Then
            Do While MyRs.Read
                GrigliaUltimiDocumenti.Rows.Add()
                GrigliaUltimiDocumenti.Rows(NumeroRiga).Cells(0).Value = MyRs.Item("Indice")
                GrigliaUltimiDocumenti.Rows(NumeroRiga).Cells(1).Value = MyRs.Item("CodiceDocumento")
                GrigliaUltimiDocumenti.Rows(NumeroRiga).Cells(2).Value = MyRs.Item("TipoDocumento")
                GrigliaUltimiDocumenti.Rows(NumeroRiga).Cells(3).Value = MyRs.Item("NumeroDocumento")
                GrigliaUltimiDocumenti.Rows(NumeroRiga).Cells(4).Value = MyRs.Item("SerieDocumento")
                GrigliaUltimiDocumenti.Rows(NumeroRiga).Cells(5).Value = FormatDateTime(MyRs.Item("DataDocumento"), DateFormat.ShortDate)
                GrigliaUltimiDocumenti.Rows(NumeroRiga).Cells(6).Value = MyRs.Item("RagioneSociale")
                ' The stored display total is formatted with the currency decimals.
                GrigliaUltimiDocumenti.Rows(NumeroRiga).Cells(7).Value = FormatNumber(MyRs.Item("TotaleDaVisualizzareInCercaDocumenti"), g_DecimaliValuta)
                GrigliaUltimiDocumenti.Rows(NumeroRiga).Cells(8).Value = MyRs.Item("ProgressivoInvioFEInviato")

                If NumeroRiga Mod 2 <> 0 Then
                    GrigliaUltimiDocumenti.Rows(NumeroRiga).DefaultCellStyle.BackColor = Color.WhiteSmoke
                End If
                NumeroRiga = NumeroRiga + 1
            Loop
        End If

        MyRs.Close()

        ' ************ SE LA GRIGLIA E' PIENA AGGIUNGO LA RIGA PER CERCARE ALTRI DOCUMENTI **************
        If GrigliaUltimiDocumenti.RowCount = 100 Then
            GrigliaUltimiDocumenti.Rows.Add()
            GrigliaUltimiDocumenti.Rows(GrigliaUltimiDocumenti.RowCount - 1).Cells(2).Value = "Altri documenti ..." ' VADO A METTERE SULLA GRIGLIA LA LABEL "Altri documenti ..."
            GrigliaUltimiDocumenti.Item(2, GrigliaUltimiDocumenti.RowCount - 1).Style.ForeColor = Color.FromArgb(1, 103, 186)
            GrigliaUltimiDocumenti.Item(2, GrigliaUltimiDocumenti.RowCount - 1).Style.SelectionForeColor = Color.FromArgb(1, 103, 186)
            ' Blue, italic and underlined, with the same colour when selected, so the row looks
            ' like a link.
            GrigliaUltimiDocumenti.Item(2, GrigliaUltimiDocumenti.RowCount - 1).Style.Font = New System.Drawing.Font("Arial", 9, FontStyle.Italic Or FontStyle.Underline)
        End If

        GrigliaUltimiDocumenti.ClearSelection()

    End Sub


    ''' <summary>
    ''' True when the month/year given is earlier than the current one. The current month itself is
    ''' not expired: in March of year Y, month 2 of Y gives True and month 3 of Y gives False.
    ''' </summary>
    Public Function BolloRevisioneScaduta(ByVal MeseScadenza As Integer, ByVal AnnoScadenza As Integer) As Boolean

        BolloRevisioneScaduta = False
        ' Any earlier year is expired whatever the month; later years never are.
        If AnnoScadenza < Now.Year Then
            BolloRevisioneScaduta = True
        Else
            If AnnoScadenza = Now.Year Then
                If MeseScadenza < Now.Month Then
                    BolloRevisioneScaduta = True
                End If
            End If
        End If

    End Function


    ''' <summary>
    ''' Every resize redraws the form through DisegnaForm.
    ''' </summary>
    Private Sub F_PrimoAvvio_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Call DisegnaForm()
    End Sub
End Class
