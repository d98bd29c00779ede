' Keeps the maintenance records of one vehicle, taken from Indice, and the attachments linked to
' them. Text boxes above Griglia take each entry, and the Enter key moves focus from one box to
' the next. SQL text is built into the shared g_Comando and run on ConnessioneDB for the
' TabellaRigheAutomezziAziendali rows and on ConnessioneDB_FILE for the TabellaAllegati rows,
' which are matched by IndiceAssociato plus a Tipo label. Inserisci_Click and CancellaManutenzione
' each write first, then call AggiornaGriglia to reload the grid, then PulisciCampiManutenzioni to
' empty the entry boxes. Because g_Comando is shared, each method overwrites whatever text the
' last one left there.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAutomezzo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts the TabellaAllegati rows with Tipo 'Automezzi Aziendali' and IndiceAssociato equal to
    ''' Val(Indice.Text), read through ConnessioneDB_FILE. For example, Indice.Text "12" with three
    ''' matching rows returns 3. A null count or no row gives 0. The reader is closed before
    ''' returning, because a MySqlConnection allows only one open reader at a time.
    ''' </summary>
    Public Function ContaNumeroAllegati(ByVal IndiceDocumentoTMP As Long) As Integer
        Dim ComandoSQL As New MySqlCommand
        Dim Comando As String
        Dim Lettore As MySqlDataReader

        ' Val reads the leading number of the text, so an empty Indice gives 0 and matches only
        ' rows whose IndiceAssociato is 0.
        Comando = " select count(*) as SommaFile from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Automezzi Aziendali'"
        ComandoSQL.CommandText = Comando
        ComandoSQL.Connection = ConnessioneDB_FILE
        Lettore = ComandoSQL.ExecuteReader()
        ' A count(*) without GROUP BY returns exactly one row, so the HasRows and null branches
        ' act only as guards.
        If Lettore.HasRows() = True Then
            Lettore.Read()
            If IsDBNull(Lettore("SommaFile")) = False Then
                ContaNumeroAllegati = Lettore("SommaFile")
            Else
                ContaNumeroAllegati = 0
            End If
        Else
            ContaNumeroAllegati = 0
        End If
        Lettore.Close()


    End Function

    Private Sub AllegatiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Allegati.Click
        ' The Tipo label is stored in the global before the modal F_Allegati opens. ShowDialog
        ' blocks until that window closes, so AggiornaLabelAllegati then runs against whatever the
        ' dialog left.
        g_ChiChiamaFinestraAllegati = "Automezzi Aziendali"
        F_Allegati.ShowDialog()
        AggiornaLabelAllegati()
    End Sub
    Sub CancellaAllegati()
        Dim ComandoSQL As New MySqlCommand
        ' When the menu caption is exactly "Allegati ..." nothing is deleted; any other caption
        ' lets the DELETE run.
        If Allegati.Text = "Allegati ..." Then Exit Sub
        g_Comando = "DELETE from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Automezzi Aziendali'"
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB_FILE
        ComandoSQL.ExecuteNonQuery()
        ComandoSQL.Dispose()
    End Sub

    Sub CancellaAllegatiManutenzione()
        Dim ComandoSQL As New MySqlCommand
        ' Unlike CancellaAllegati there is no caption check here, and an empty IndiceManutenzione
        ' becomes Val 0, so the DELETE then targets IndiceAssociato 0.
        g_Comando = "DELETE from TabellaAllegati where IndiceAssociato = " & Val(IndiceManutenzione.Text) & " and Tipo = 'Manutenzione Automezzi Aziendali'"
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB_FILE
        ComandoSQL.ExecuteNonQuery()
        ComandoSQL.Dispose()
    End Sub

    Sub AggiornaGriglia()
        ' Added to the width of the Data box for the Data column. Width is an Integer, so the sum
        ' is rounded on assignment: 100 + 0.8 gives 101.
        Dim CorrettoreLarghezzaColonne As Double = 0.8

        ' The grid stays hidden while it is torn down and rebuilt. It is shown again only after
        ' binding, scrolling and CalcolaDataUltimaRevisione.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        ' Unbinding must come first, because a bound DataGridView throws when RowCount or
        ' ColumnCount is set.
        Griglia.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        ' With auto-generation off, binding the result of SELECT * adds no columns of its own;
        ' only the thirteen hand-built columns appear, filled by DataPropertyName.
        Griglia.AutoGenerateColumns = False

        Dim Comando As String
        ' Rows with type Bollo or Assicurazione are never listed in this grid, whatever the year.
        Comando = "Select * From TabellaRigheAutomezziAziendali Where " & _
                  "IndiceAutomezzo = " & Val(Indice.Text) & " and TipoManutenzione <> 'Bollo' and TipoManutenzione <> 'Assicurazione' "

        ' The year filter applies only for 1991 to 2049. For example, "2023" adds Year(Data) =
        ' 2023, while an empty box (Val 0) or "1990" keeps every year.
        If Val(AnnoDiRiferimento.Text) > 1990 And Val(AnnoDiRiferimento.Text) < 2050 Then
            Comando = Comando & " and Year(Data) = " & Val(AnnoDiRiferimento.Text) & " "
        End If
        ' The ascending date order puts the newest rows last, and the scroll step below relies on
        ' that.
        Comando = Comando & " ORDER BY Data "
        Dim dsGriglia As DataSet
        Dim dasGriglia As MySqlDataAdapter
        Try

            dsGriglia = New DataSet
            dasGriglia = New MySqlDataAdapter(Comando, ConnessioneDB)
            dasGriglia.Fill(dsGriglia, "TabellaRigheAutomezziAziendali")

            Dim Col10 As New DataGridViewTextBoxColumn
            Col10.DataPropertyName = "Indice"
            Col10.HeaderText = "Indice"
            Col10.Name = "Indice"

            Dim ColCodiceAutomezzo As New DataGridViewTextBoxColumn
            ColCodiceAutomezzo.DataPropertyName = "IndiceAutomezzo"
            ColCodiceAutomezzo.HeaderText = "IndiceAutomezzo"
            ColCodiceAutomezzo.Name = "IndiceAutomezzo"

            ' The empty DataPropertyName leaves this column unbound. UseColumnTextForButtonValue
            ' makes every button show the column's "»" text.
            Dim ColPulsanteManutenzione As New DataGridViewButtonColumn
            ColPulsanteManutenzione.Text = "»"
            ColPulsanteManutenzione.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            ColPulsanteManutenzione.DataPropertyName = ""
            ColPulsanteManutenzione.UseColumnTextForButtonValue = True
            ColPulsanteManutenzione.HeaderText = ""
            ColPulsanteManutenzione.Name = ""
            ColPulsanteManutenzione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColPulsanteManutenzione.Width = 20

            ' This column is unbound, so every row shows the same picture, copied from
            ' ImmagineAllegato.
            Dim ColImmagineAllegato As New DataGridViewImageColumn
            ColImmagineAllegato.Image = ImmagineAllegato.Image
            ColImmagineAllegato.DataPropertyName = ""
            ColImmagineAllegato.HeaderText = ""
            ColImmagineAllegato.Name = ""
            ColImmagineAllegato.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColImmagineAllegato.Width = 20

            Dim ColTipoManutenzione As New DataGridViewTextBoxColumn
            ColTipoManutenzione.DataPropertyName = "TipoManutenzione"
            ColTipoManutenzione.HeaderText = "Tipo"
            ColTipoManutenzione.Name = "TipoManutenzione"
            ' Each column's width follows the entry box for the same field, plus 1 or 2 pixels for
            ' most columns, so grid widths change when those boxes are resized.
            ColTipoManutenzione.Width = TipoManutenzione.Width

            Dim ColData As New DataGridViewTextBoxColumn
            ColData.DataPropertyName = "Data"
            ColData.HeaderText = "Data"
            ColData.Name = "Data"
            ColData.Width = Data.Width + CorrettoreLarghezzaColonne

            Dim ColDescrizioneManutenzione As New DataGridViewTextBoxColumn
            ColDescrizioneManutenzione.DataPropertyName = "DescrizioneManutenzione"
            ColDescrizioneManutenzione.HeaderText = "Descrizione"
            ColDescrizioneManutenzione.Name = "DescrizioneManutenzione"
            ColDescrizioneManutenzione.Width = DescrizioneManutenzione.Width + 1

            Dim ColAutofficina As New DataGridViewTextBoxColumn
            ColAutofficina.DataPropertyName = "Autofficina"
            ColAutofficina.HeaderText = "Presso"
            ColAutofficina.Name = "Autofficina"
            ColAutofficina.Width = Autofficina.Width + 1

            Dim ColKm As New DataGridViewTextBoxColumn
            ColKm.DataPropertyName = "Km"
            ColKm.HeaderText = "Km"
            ColKm.Name = "Km"
            ' Format with an empty pattern returns the text "N0" itself, so Km shows thousands
            ' separators and no decimals, e.g. 12345 as "12,345" or "12.345" depending on the
            ' culture.
            ColKm.DefaultCellStyle.Format = Format("N0", "")
            ColKm.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColKm.Width = Km.Width + 1

            Dim ColDocumentoRiferimento As New DataGridViewTextBoxColumn
            ColDocumentoRiferimento.DataPropertyName = "DocumentoDiRiferimento"
            ColDocumentoRiferimento.HeaderText = "Riferimento"
            ColDocumentoRiferimento.Name = "DocumentoDiRiferimento"
            ColDocumentoRiferimento.Width = DocumentoDiRiferimento.Width + 2

            Dim ColLitri As New DataGridViewTextBoxColumn
            ColLitri.DataPropertyName = "Litri"
            ColLitri.HeaderText = "Litri"
            ColLitri.Name = "Litri"
            ColLitri.DefaultCellStyle.BackColor = Color.WhiteSmoke
            ColLitri.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColLitri.Width = Litri.Width + 1

            Dim ColImponibile As New DataGridViewTextBoxColumn
            ColImponibile.DataPropertyName = "Imponibile"
            ColImponibile.HeaderText = "Importo"
            ColImponibile.Name = "Imponibile"
            ColImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The amount column uses the currency pattern in g_FormatoValuta, and its back colour
            ' is copied from Codice.
            ColImponibile.DefaultCellStyle.Format = g_FormatoValuta
            ColImponibile.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColImponibile.DefaultCellStyle.BackColor = Codice.BackColor
            ColImponibile.Width = Imponibile.Width + 1

            Dim ColPulsante As New DataGridViewImageColumn

            ColPulsante.Image = PulsantePerImmagine.Image
            ColPulsante.DataPropertyName = ""
            ColPulsante.HeaderText = ""
            ColPulsante.Name = ""
            ColPulsante.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColPulsante.Width = 30
            ' The insert positions fix the column order. The code after the Try hides columns 0
            ' and 1 by index, so Indice and IndiceAutomezzo must stay at the front.
            Griglia.Columns.Insert(0, Col10)
            Griglia.Columns.Insert(1, ColCodiceAutomezzo)
            Griglia.Columns.Insert(2, ColPulsanteManutenzione)
            Griglia.Columns.Insert(3, ColImmagineAllegato)
            Griglia.Columns.Insert(4, ColTipoManutenzione)
            Griglia.Columns.Insert(5, ColData)
            Griglia.Columns.Insert(6, ColDescrizioneManutenzione)
            Griglia.Columns.Insert(7, ColAutofficina)
            Griglia.Columns.Insert(8, ColDocumentoRiferimento)
            Griglia.Columns.Insert(9, ColKm)
            Griglia.Columns.Insert(10, ColLitri)
            Griglia.Columns.Insert(11, ColImponibile)
            Griglia.Columns.Insert(12, ColPulsante)

            ' The DataSet's table is bound only after all thirteen columns exist, and each cell is
            ' filled from the field named by its column's DataPropertyName.
            Griglia.DataSource = dsGriglia.Tables("TabellaRigheAutomezziAziendali").DefaultView

        Catch EX As Exception
            ' Any error in the query, the fill or the column setup is shown in a message box, and
            ' execution continues after the Try block.
            MessageBox.Show(EX.Message)
        Finally

        End Try


        ' Indice and IndiceAutomezzo stay bound to their fields but are not shown.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(1).Visible = False

        ' Every column is made unsortable, so clicking a header keeps the ORDER BY Data order from
        ' the query.
        For i As Integer = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next


        ' Scrolls so the latest rows are in view: with RowCount 10, row 8 becomes the first
        ' displayed. A grid with 2 rows or fewer stays at the top.
        If Griglia.RowCount > 2 Then
            Griglia.FirstDisplayedScrollingRowIndex = Griglia.RowCount - 2
        End If

        ' CalcolaDataUltimaRevisione runs after the new rows are bound and while the grid is still
        ' hidden.
        CalcolaDataUltimaRevisione()

        Griglia.Visible = True

        AggiornaGrigliaAllegati()


        ' Mi posiziona il contatore di riga all'inizio
        Griglia.ClearSelection()

    End Sub

    Private Sub ResetCampi_Click(sender As System.Object, e As System.EventArgs) Handles ResetCampi.Click
        PulisciCampiManutenzioni()
    End Sub

    ''' <summary>
    ''' Enter moves focus along the entry boxes: TipoManutenzione, Data, DescrizioneManutenzione,
    ''' Autofficina, DocumentoDiRiferimento, Km, then Litri (or Imponibile when Litri is disabled),
    ''' then Imponibile, where Enter saves. Handled is True only for character 13, so every other
    ''' key types normally.
    ''' </summary>
    Private Sub TipoManutenzione_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TipoManutenzione.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then Data.Focus()
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub Data_DoubleClick(sender As Object, e As System.EventArgs) Handles Data.DoubleClick
        ' With On Error Resume Next, any error raised by the calendar dialog or by the assignment
        ' is skipped. The current date goes out through g_DataSelezionata, and an empty value on
        ' return leaves Data unchanged.
        On Error Resume Next
        g_DataSelezionata = Data.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Data.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub

    Private Sub Data_GotFocus(sender As Object, e As System.EventArgs) Handles Data.GotFocus
        ' An empty box is filled with today's short date, and the whole text is selected so that
        ' typing replaces it.
        If Trim(Data.Text) = "" Then
            Data.Text = FormatDateTime(Now.Date, DateFormat.ShortDate)
        End If

        Data.SelectAll()
    End Sub

    Private Sub Data_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Data.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then DescrizioneManutenzione.Focus()
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub Data_LostFocus(sender As Object, e As System.EventArgs) Handles Data.LostFocus
        ' The typed text is normalised by ConvertiInDataSenzaMsgbox. Anything IsDateCris then
        ' rejects is cleared, so Data holds either a date or nothing.
        Data.Text = ConvertiInDataSenzaMsgbox(Data.Text)
        If IsDateCris(Data.Text) = False Then
            Data.Text = ""
            Exit Sub
        End If
    End Sub

    Private Sub DescrizioneManutenzione_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DescrizioneManutenzione.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then Autofficina.Focus()
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub Autofficina_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Autofficina.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then DocumentoDiRiferimento.Focus()
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub Km_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Km.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            ' Focus skips Litri when it is disabled, which keeps Enter moving forward.
            If Litri.Enabled Then
                Litri.Focus()
            Else
                Imponibile.Focus()
            End If

        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub Km_LostFocus(sender As Object, e As System.EventArgs) Handles Km.LostFocus
        ' Int drops the fraction, and N0 in the current culture adds thousands separators: 12345.7
        ' is shown as "12,345" or "12.345". A value of zero leaves the box empty.
        Km.Text = Int(ConvertiInNumero(Km.Text)).ToString("N0", System.Globalization.CultureInfo.CurrentCulture)
        If Val(Km.Text) = 0 Then Km.Text = ""
    End Sub

    Private Sub Litri_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Litri.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then Imponibile.Focus()
        ' Both '.' (46) and ',' (44) are replaced by a comma, so either key types the same decimal
        ' separator.
        If KeyAscii = 46 Or KeyAscii = 44 Then
            e.KeyChar = ","c
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub Litri_LostFocus(sender As Object, e As System.EventArgs) Handles Litri.LostFocus
        ' The value is rounded to two decimals and written back as text in the current culture.
        ' Zero empties the box.
        Litri.Text = Math.Round(ConvertiInNumero(Litri.Text), 2)
        If ConvertiInNumero(Litri.Text) = 0 Then Litri.Text = ""
    End Sub

    Private Sub DocumentoDiRiferimento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DocumentoDiRiferimento.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then Km.Focus()
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    Private Sub Imponibile_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Imponibile.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' Imponibile still has focus here, so its LostFocus formatting has not run yet;
        ' Inserisci_Click reads the raw text through ConvertiInNumero and does not use the
        ' arguments passed to it.
        If KeyAscii = 13 Then Inserisci_Click("", AcceptButton)
        If KeyAscii = 46 Or KeyAscii = 44 Then
            e.KeyChar = ","c
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)

    End Sub

    Private Sub Imponibile_LostFocus(sender As Object, e As System.EventArgs) Handles Imponibile.LostFocus
        ' Shows g_DecimaliValuta decimals. A formatted zero such as "0,00" gives Val 0, and the
        ' box is emptied.
        Imponibile.Text = FormatNumber(ConvertiInNumero(Imponibile.Text), g_DecimaliValuta)
        If Val(Imponibile.Text) = 0 Then Imponibile.Text = ""
    End Sub

    Private Sub Inserisci_Click(sender As System.Object, e As System.EventArgs) Handles Inserisci.Click
        Dim ComandoSQL As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' Before anything touches the database, a type must be chosen and Data must pass
        ' IsDateCris.
        If Trim(TipoManutenzione.Text) = "" Then
            MsgBox("Attenzione la tipologia di manutenzione deve essere selezionata!", MsgBoxStyle.Critical)
            TipoManutenzione.Focus()
            Exit Sub
        End If

        If IsDateCris(Data.Text) = False Then
            MsgBox("Attenzione inserire la data!", MsgBoxStyle.Critical)
            Data.Focus()
            Exit Sub
        End If

        ' An existing row with Indice = Val(IndiceManutenzione.Text) leads to an UPDATE, and no
        ' such row leads to an INSERT. An empty IndiceManutenzione becomes 0, which inserts unless
        ' a row has Indice 0.
        g_Comando = "Select Indice FROM TabellaRigheAutomezziAziendali where indice = " & Val(IndiceManutenzione.Text) & " "
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB
        Lettore = ComandoSQL.ExecuteReader()


        If Lettore.HasRows = True Then
            ' The reader stays open while the user decides, so it is closed before leaving on No,
            ' and again before ExecuteNonQuery reuses the same connection.
            If MsgBox("Attenzione modificare la manutenzione selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Lettore.Close()
                Exit Sub
            End If
            g_Comando = "UPDATE TabellaRigheAutomezziAziendali SET "
            g_Comando = g_Comando & "IndiceAutomezzo = " & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "TipoManutenzione = '" & ConvertiInStringa(TipoManutenzione.Text) & "', "
            ' DateValue parses Data.Text in the current culture before ConvertiInDataPerDBMySQL
            ' converts it into the text placed in the statement.
            g_Comando = g_Comando & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "DescrizioneManutenzione = '" & ConvertiInStringa(DescrizioneManutenzione.Text) & "', "
            g_Comando = g_Comando & "Autofficina = '" & ConvertiInStringa(Autofficina.Text) & "', "
            g_Comando = g_Comando & "DocumentoDiRiferimento = '" & ConvertiInStringa(DocumentoDiRiferimento.Text) & "', "

            ' A zero or blank Km, Litri or Imponibile is stored as SQL Null rather than 0, in both
            ' the UPDATE and the INSERT.
            If ConvertiInNumero(Km.Text) = 0 Then
                g_Comando = g_Comando & "Km = Null, "
            Else
                g_Comando = g_Comando & "Km = " & (Val(ConvertiInNumero(Km.Text))) & ", "
            End If

            If ConvertiInNumero(Litri.Text) = 0 Then
                g_Comando = g_Comando & "Litri = Null, "
            Else
                ' Str always writes a period as the decimal separator, whatever the culture, and
                ' adds a leading space to positive numbers: 45.5 becomes " 45.5", a valid numeric
                ' literal in MySQL.
                g_Comando = g_Comando & "Litri = " & Str(ConvertiInNumero(Litri.Text)) & ", "
            End If

            If ConvertiInNumero(Imponibile.Text) = 0 Then
                g_Comando = g_Comando & "Imponibile = Null "
            Else
                g_Comando = g_Comando & "Imponibile = " & Str(ConvertiInNumero(Imponibile.Text)) & " "
            End If

            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceManutenzione.Text) & " "

            ' The log entry is written, when logging is enabled, while the statement is only built
            ' and before it runs.
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica manutenzione automezzo (" & Codice.Text & " - " & Descrizione.Text & " - Tipo Manutenzione: " & TipoManutenzione.Text & " - Data: " & Data.Text & " - " & DescrizioneManutenzione.Text & ")", False)
        Else

            ' Indice is left out of the column list. The nine values below follow the same order
            ' as these columns.
            g_Comando = "INSERT INTO TabellaRigheAutomezziAziendali (IndiceAutomezzo, TipoManutenzione, Data, DescrizioneManutenzione, Autofficina, DocumentoDiRiferimento, Km, Litri, Imponibile) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TipoManutenzione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DescrizioneManutenzione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Autofficina.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DocumentoDiRiferimento.Text) & "', "

            If ConvertiInNumero(Km.Text) = 0 Then
                g_Comando = g_Comando & "Null, "
            Else
                g_Comando = g_Comando & "" & (Val(ConvertiInNumero(Km.Text))) & ", "
            End If

            If ConvertiInNumero(Litri.Text) = 0 Then
                g_Comando = g_Comando & "Null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Litri.Text)) & ", "
            End If

            If ConvertiInNumero(Imponibile.Text) = 0 Then
                g_Comando = g_Comando & "Null "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Imponibile.Text)) & " "
            End If


            g_Comando = g_Comando & ")"
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione manutenzione automezzo (" & Codice.Text & " - " & Descrizione.Text & " - Tipo Manutenzione: " & TipoManutenzione.Text & " - Data: " & Data.Text & " - " & DescrizioneManutenzione.Text & ")", False)
        End If
        Lettore.Close()

        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB
        ComandoSQL.ExecuteNonQuery()
        ComandoSQL.Dispose()

        ' The grid is reloaded before the boxes are emptied, and focus returns to TipoManutenzione
        ' for the next entry.
        AggiornaGriglia()
        PulisciCampiManutenzioni()

        TipoManutenzione.Focus()
    End Sub

    Sub CancellaManutenzione()

        Dim ComandoSQL As New MySqlCommand

        ' Val 0 means no row is selected, so nothing is deleted and no confirmation is asked.
        If Val(IndiceManutenzione.Text) = 0 Then
            MsgBox("Attenzione selezionare la manutenzione da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la manutenzione selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaRigheAutomezziAziendali where indice = " & Val(IndiceManutenzione.Text)
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB
        ComandoSQL.ExecuteNonQuery()
        ComandoSQL.Dispose()

        ' The log text reads the entry boxes, so this call must stay ahead of
        ' PulisciCampiManutenzioni, which empties them.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione manutenzione automezzo (" & Codice.Text & " - " & Descrizione.Text & " - Tipo Manutenzione: " & TipoManutenzione.Text & " - Data: " & Data.Text & " - " & DescrizioneManutenzione.Text & ")", False)

        ' Cancello tutti gli allegati
        CancellaAllegatiManutenzione()

        AggiornaGriglia()
        PulisciCampiManutenzioni()

    End Sub

End Class
