' Keeps the table of yearly Enasarco rates and ceilings on this configuration form, along with
' several smaller settings. AggiornaGrigliaEnasarco reloads the grid from
' TabellaMassimaliEnasarco. A row click copies that row into the edit fields, and
' InserisciEnasarco_Click validates those fields and then updates or inserts the row. A click on
' the image column deletes through CancellaEnasarco. Every SQL statement is built in the shared
' g_Comando string and run on ConnessioneDB, and NoGrigliaEnasarcoClick is a flag passed between
' the grid's click and mouse-down handlers. The remaining handlers tie logo choice, clauses, cloud
' permissions and warehouse combos to the Modificato flag and to their dependent controls.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    Public Sub AggiornaGrigliaEnasarco()
        ' The grid stays hidden while it is rebuilt and is shown again near the end only if
        ' AbilitaGestioneEnasarco is ticked.
        GrigliaEnasarco.Visible = False
        ' Mono binds a grid again when its window is made (the tab first shown) and selects row 0
        ' into the fields; made here, the ClearSelection below holds as on Windows. Under Mono its group's
        ' window first, or the grid's stays parked: Mono moves a window made before its parent's into it
        ' only if visible when the parent is shown (hidden, Enasarco off, it was never drawn once ticked).
        Dim HandleGruppo As IntPtr = If(Type.GetType("Mono.Runtime") IsNot Nothing, GroupBoxEnasarco.Handle, IntPtr.Zero)
        Dim HandleGriglia As IntPtr = GrigliaEnasarco.Handle
        ' Unbinding and dropping every column lets the Insert calls at positions 0 to 5 below give
        ' the same layout on every call, instead of adding to columns left by the previous one.
        GrigliaEnasarco.DataSource = Nothing
        GrigliaEnasarco.RowCount = 1
        GrigliaEnasarco.CurrentCell = Nothing
        GrigliaEnasarco.ColumnCount = 0
        GrigliaEnasarco.Refresh()

        ' With auto-generation off, only the six columns defined below appear, even though the
        ' query selects every field of the table.
        GrigliaEnasarco.AutoGenerateColumns = False

        Dim Sql As String ' Dichiara una variabile
        ' Descending order puts the most recent year in the first row.
        Sql = "Select * From TabellaMassimaliEnasarco ORDER BY AnnoEnasarco Desc" ' Scrive la variabile


        Try
            Dim DatiRegistrazione As DataSet = New DataSet
            Dim AdapterDatiRegistrazione = New MySqlDataAdapter(Sql, ConnessioneDB)
            ' The table name given to Fill is the same one read back when the grid is bound.
            AdapterDatiRegistrazione.Fill(DatiRegistrazione, "TabellaMassimaliEnasarco")

            Dim ColonnaIndice As New DataGridViewTextBoxColumn
            ColonnaIndice.DataPropertyName = "Indice"
            ColonnaIndice.HeaderText = "Indice"
            ColonnaIndice.Name = "Indice"

            ' MMoltiplica is 0, so each grid column takes exactly the width of the edit control it
            ' mirrors.
            Dim MMoltiplica As Integer = 0

            Dim ColonnaAnnoEnasarco As New DataGridViewTextBoxColumn
            ColonnaAnnoEnasarco.DataPropertyName = "AnnoEnasarco"
            ColonnaAnnoEnasarco.HeaderText = "Anno"
            ColonnaAnnoEnasarco.Name = "AnnoEnasarco"
            ' Colour, alignment and width are copied from the matching edit control on the form.
            ColonnaAnnoEnasarco.DefaultCellStyle.BackColor = AnnoEnasarco.BackColor
            ColonnaAnnoEnasarco.DefaultCellStyle.Alignment = AnnoEnasarco.TextAlign
            ColonnaAnnoEnasarco.Width = AnnoEnasarco.Width + MMoltiplica

            Dim ColonnaPercentualeEnasarcoProposto As New DataGridViewTextBoxColumn
            ColonnaPercentualeEnasarcoProposto.DataPropertyName = "EnasarcoProposto"
            ColonnaPercentualeEnasarcoProposto.HeaderText = "Perc."
            ColonnaPercentualeEnasarcoProposto.Name = "EnasarcoProposto"
            ColonnaPercentualeEnasarcoProposto.DefaultCellStyle.Alignment = EnasarcoProposto.TextAlign
            ColonnaPercentualeEnasarcoProposto.Width = EnasarcoProposto.Width + MMoltiplica

            Dim ColonnaPercentualeCalcoloEnasarcoProposto As New DataGridViewTextBoxColumn
            ColonnaPercentualeCalcoloEnasarcoProposto.DataPropertyName = "PercentualeCalcoloEnasarcoProposto"
            ColonnaPercentualeCalcoloEnasarcoProposto.HeaderText = "Su % (Imp.)"
            ColonnaPercentualeCalcoloEnasarcoProposto.Name = "PercentualeCalcoloEnasarcoProposto"
            ColonnaPercentualeCalcoloEnasarcoProposto.DefaultCellStyle.Alignment = PercentualeCalcoloEnasarcoProposto.TextAlign
            ColonnaPercentualeCalcoloEnasarcoProposto.Width = PercentualeCalcoloEnasarcoProposto.Width + MMoltiplica

            Dim ColonnaMassimaleEnasarco As New DataGridViewTextBoxColumn
            ColonnaMassimaleEnasarco.DataPropertyName = "MassimaleEnasarco"
            ColonnaMassimaleEnasarco.HeaderText = "Massimale"
            ColonnaMassimaleEnasarco.Name = "MassimaleEnasarco"
            ' The ceiling is displayed with the shared currency format g_FormatoValuta.
            ColonnaMassimaleEnasarco.DefaultCellStyle.Format = g_FormatoValuta
            ColonnaMassimaleEnasarco.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaMassimaleEnasarco.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaMassimaleEnasarco.Width = MassimaleEnasarco.Width + MMoltiplica
            ColonnaMassimaleEnasarco.DefaultCellStyle.BackColor = MassimaleEnasarco.BackColor

            ' This column has no data property, so every row shows the same PulsantePerImmagine
            ' image. Its index 5 is what the click and mouse-move handlers test for to treat a
            ' click as delete.
            Dim ColonnaImmagine As DataGridViewImageColumn = New DataGridViewImageColumn()
            ColonnaImmagine.Image = PulsantePerImmagine.Image
            ColonnaImmagine.DataPropertyName = ""
            ColonnaImmagine.HeaderText = ""
            ColonnaImmagine.Name = ""
            ColonnaImmagine.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaImmagine.Width = 30

            GrigliaEnasarco.Columns.Insert(0, ColonnaIndice)
            GrigliaEnasarco.Columns.Insert(1, ColonnaAnnoEnasarco)
            GrigliaEnasarco.Columns.Insert(2, ColonnaPercentualeEnasarcoProposto)
            GrigliaEnasarco.Columns.Insert(3, ColonnaPercentualeCalcoloEnasarcoProposto)
            GrigliaEnasarco.Columns.Insert(4, ColonnaMassimaleEnasarco)
            GrigliaEnasarco.Columns.Insert(5, ColonnaImmagine)

            ' The grid binds to the table's DefaultView, and the columns above pick their fields
            ' through DataPropertyName.
            GrigliaEnasarco.DataSource = DatiRegistrazione.Tables("TabellaMassimaliEnasarco").DefaultView
        Catch ex As Exception
            ' A failed load only shows the message; execution then carries on to the column
            ' settings below.
            MessageBox.Show(ex.Message)
        Finally

        End Try

        ' Indice is hidden but still read as Cells(0) by GrigliaEnasarco_Click. The data columns
        ' cannot be sorted, so header clicks only clear the fields.
        GrigliaEnasarco.Columns(0).Visible = False
        GrigliaEnasarco.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaEnasarco.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaEnasarco.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaEnasarco.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        If AbilitaGestioneEnasarco.Checked = True Then GrigliaEnasarco.Visible = True

        ' Clearing the selection leaves no row preselected, so SelectionChanged does not fill the
        ' edit fields right after a reload.
        GrigliaEnasarco.ClearSelection()

    End Sub
    ''' <summary>
    ''' Returns True, and warns, when a row with a different Indice already holds the year. Passing
    ''' the edited row's own Indice lets it keep its year: editing Indice 7 for 2023 searches
    ''' AnnoEnasarco = 2023 and Indice &lt;&gt; 7. A new entry passes 0 (Val of empty text), so any
    ''' 2023 row counts.
    ''' </summary>
    Function EsistenzaAnnoEnasarco(ByVal AnnoTMP As Long, ByVal IndiceTMP As Long) As Boolean
        Dim Comando As New MySqlCommand
        EsistenzaAnnoEnasarco = False

        g_Comando = "Select Indice FROM TabellaMassimaliEnasarco where AnnoEnasarco = " & AnnoTMP & " and Indice <> " & IndiceTMP & ""
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Dim Reader As MySqlDataReader
        ' The reader is closed before returning because the connection is shared with the other
        ' commands in this file.
        Reader = Comando.ExecuteReader

        If Reader.HasRows = True Then
            Reader.Read()
            EsistenzaAnnoEnasarco = True
            MsgBox("Attenzione l'aliquota Enasarco è già presente per l'anno impostato, impossibile memorizzare!", MsgBoxStyle.Critical)
        End If
        Reader.Close()
    End Function
    ''' <summary>
    ''' Saves the edit fields. Three checks run first: the year, the rate and the percentage. Then
    ''' comes the duplicate-year check, then an update or insert, and finally the log, reload and
    ''' clearing.
    ''' </summary>
    Private Sub InserisciEnasarco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciEnasarco.Click
        Dim Comando As New MySqlCommand
        Dim OperazioneEffettuata As Boolean
        Dim Reader As MySqlDataReader

        ' The year must lie between 2000 and 2050 inclusive; Val of non-numeric text returns 0,
        ' which fails this check.
        If Val(AnnoEnasarco.Text) < 2000 Or Val(AnnoEnasarco.Text) > 2050 Then
            MsgBox("Anno di riferimento non valido!", MsgBoxStyle.Critical)
            AnnoEnasarco.Focus()
            Exit Sub
        End If

        ' A rate of zero is accepted; only negative values are rejected.
        If ConvertiInNumero(EnasarcoProposto.Text) < 0 Then
            MsgBox("Enasarco non valido!", MsgBoxStyle.Critical)
            EnasarcoProposto.Focus()
            Exit Sub
        End If

        ' The percentage must be greater than 0 and at most 100, so 100 passes and 0 does not.
        If ConvertiInNumero(PercentualeCalcoloEnasarcoProposto.Text) <= 0 Or ConvertiInNumero(PercentualeCalcoloEnasarcoProposto.Text) > 100 Then
            MsgBox("Percentuale non valida!", MsgBoxStyle.Critical)
            PercentualeCalcoloEnasarcoProposto.Focus()
            Exit Sub
        End If

        If EsistenzaAnnoEnasarco(CLng(AnnoEnasarco.Text), Val(IndiceEnasarco.Text)) = True Then Exit Sub

        ' The presence of IndiceEnasarco in the table selects UPDATE; an Indice not found leads to
        ' an INSERT that supplies no Indice.
        g_Comando = "Select Indice FROM TabellaMassimaliEnasarco where indice = " & Val(IndiceEnasarco.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            g_Comando = "UPDATE TabellaMassimaliEnasarco SET "
            g_Comando = g_Comando & "AnnoEnasarco = " & Val(AnnoEnasarco.Text) & ", "
            ' Str always uses a period as decimal separator, whatever the regional settings, so
            ' 7,5 typed in the field is written as 7.5 in the SQL.
            g_Comando = g_Comando & "EnasarcoProposto = " & Str(ConvertiInNumero(EnasarcoProposto.Text)) & ", "
            g_Comando = g_Comando & "PercentualeCalcoloEnasarcoProposto = " & Str(ConvertiInNumero(PercentualeCalcoloEnasarcoProposto.Text)) & ", "
            g_Comando = g_Comando & "MassimaleEnasarco = " & Str(ConvertiInNumero(MassimaleEnasarco.Text)) & " "
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceEnasarco.Text) & " "
            ' The flag is False for an update and True for an insert; it is used only to pick the
            ' log text.
            OperazioneEffettuata = False
        Else
            g_Comando = "INSERT INTO TabellaMassimaliEnasarco (AnnoEnasarco, EnasarcoProposto, PercentualeCalcoloEnasarcoProposto, MassimaleEnasarco)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(AnnoEnasarco.Text) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(EnasarcoProposto.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeCalcoloEnasarcoProposto.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(MassimaleEnasarco.Text)) & " "
            g_Comando = g_Comando & ")"
            OperazioneEffettuata = True
        End If
        ' The lookup reader is closed before the write command runs on the same connection.
        Reader.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' An entry is logged only when operation logging is not disabled, and the text names the
        ' year just saved.
        If g_DisabilitaLogOperazioni = False Then
            If OperazioneEffettuata = True Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione aliquota Enasarco (Anno: " & AnnoEnasarco.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica aliquota Enasarco (Anno: " & AnnoEnasarco.Text & ")", False)
            End If
        End If

        ' The grid is reloaded before the fields are cleared and focus returns to the year field.
        AggiornaGrigliaEnasarco()
        PulisciCampiEnasarco()
        AnnoEnasarco.Focus()

    End Sub

    ''' <summary>
    ''' Copies the current row into the edit fields; if the click was on column 5, it then deletes
    ''' that row. Any error while reading cells is ignored because of On Error Resume Next. The
    ''' ColumnCount check skips a grid that has no columns.
    ''' </summary>
    Private Sub GrigliaEnasarco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaEnasarco.Click
        On Error Resume Next
        If GrigliaEnasarco.SelectedRows.Count = 0 Or GrigliaEnasarco.ColumnCount <= 1 Then Exit Sub
        ' After a delete the flag is True, so a later call only clears the selection until a
        ' MouseDown on the grid resets the flag.
        If NoGrigliaEnasarcoClick = True Then
            GrigliaEnasarco.ClearSelection()
            Exit Sub
        End If
        ' Cell indexes 0 to 4 must follow the insertion order used in AggiornaGrigliaEnasarco.
        IndiceEnasarco.Text = GrigliaEnasarco.Rows.Item(GrigliaEnasarco.CurrentRow.Index).Cells(0).FormattedValue
        AnnoEnasarco.Text = GrigliaEnasarco.Rows.Item(GrigliaEnasarco.CurrentRow.Index).Cells(1).FormattedValue
        EnasarcoProposto.Text = GrigliaEnasarco.Rows.Item(GrigliaEnasarco.CurrentRow.Index).Cells(2).FormattedValue
        PercentualeCalcoloEnasarcoProposto.Text = GrigliaEnasarco.Rows.Item(GrigliaEnasarco.CurrentRow.Index).Cells(3).FormattedValue
        MassimaleEnasarco.Text = GrigliaEnasarco.Rows.Item(GrigliaEnasarco.CurrentRow.Index).Cells(4).FormattedValue

        NoGrigliaEnasarcoClick = False

        ' X of CurrentCellAddress is the column index, and 5 is the image column.
        Dim PuntoCorrente As Point = GrigliaEnasarco.CurrentCellAddress

        If PuntoCorrente.X = 5 Then
            ' CancellaEnasarco relies on IndiceEnasarco having just been filled from this row.
            CancellaEnasarco()
            NoGrigliaEnasarcoClick = True
        End If
        On Error GoTo 0
    End Sub


    Private Sub GrigliaEnasarco_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaEnasarco.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub GrigliaEnasarco_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaEnasarco.CellMouseMove
        ' The hand cursor appears only over the image column, which acts as the delete button.
        If e.ColumnIndex = 5 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub GrigliaEnasarco_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaEnasarco.KeyPress
        ' KeyChar is turned into its character code so Escape (27) can be compared with
        ' Keys.Escape.
        Dim Carattere As Short = Asc(e.KeyChar)

        If Carattere = Keys.Escape Then
            PulisciCampiEnasarco()
        End If
    End Sub
    Private Sub GrigliaEnasarco_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaEnasarco.KeyDown
        ' Suppressing Enter keeps the grid from moving its current cell down a row.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub GrigliaEnasarco_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaEnasarco.MouseDown
        ' A real mouse press clears the post-delete block, so the click that follows loads the
        ' row.
        NoGrigliaEnasarcoClick = False
    End Sub
    Private Sub GrigliaEnasarco_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaEnasarco.SelectionChanged
        ' With a row selected, ClickDaSelezione is given a lambda that runs the click handler.
        ' With nothing selected, the fields are cleared unless SelezioneInSpostamento returns
        ' True.
        If GrigliaEnasarco.SelectedRows.Count > 0 Then
            ' The click handler ignores its sender and event arguments, so the values passed here
            ' play no role.
            ClickDaSelezione(GrigliaEnasarco, Sub() GrigliaEnasarco_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaEnasarco) Then
            PulisciCampiEnasarco()
        End If
    End Sub
    Private Sub GrigliaEnasarco_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaEnasarco.ColumnHeaderMouseClick
        PulisciCampiEnasarco()
    End Sub

    ''' <summary>
    ''' Deletes the row whose Indice is in IndiceEnasarco after a confirmation. With no row loaded
    ''' (Indice 0) it only warns; answering No clears the fields.
    ''' </summary>
    Public Sub CancellaEnasarco()
        Dim Comando As New MySqlCommand

        If Val(IndiceEnasarco.Text) = 0 Then
            MsgBox("Attenzione selezionare l'aliquota da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare l'aliquota selezionata?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            PulisciCampiEnasarco()
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaMassimaliEnasarco where indice = " & Val(IndiceEnasarco.Text)
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' The log text reads AnnoEnasarco before PulisciCampiEnasarco clears it, so this order
        ' must stay.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione aliquota Enasarco (Anno: " & AnnoEnasarco.Text & ")", False)

        AggiornaGrigliaEnasarco()
        PulisciCampiEnasarco()

    End Sub

    ''' <summary>
    ''' The flag is set on a mouse release, so changes made by code do not mark the form as
    ''' modified.
    ''' </summary>
    Private Sub AbilitaGestioneEnasarco_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AbilitaGestioneEnasarco.MouseUp
        Modificato = True
    End Sub


    ''' <summary>
    ''' Switching between the standard and full logo reloads the font samples in both cases.
    ''' </summary>
    Private Sub LogoStandard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoStandard.CheckedChanged
        CaricaEsempiFont()
    End Sub
    Private Sub LogoFull_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoFull.CheckedChanged
        CaricaEsempiFont()
    End Sub
    Private Sub CancellaImmagineFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaImmagineFull.Click
        LogoAziendaFull.Image = Nothing
        ' A fixed marker text is stored in place of a path to record that the image was removed,
        ' and both logo display options are unticked.
        PercorsoImmagineFull.Text = "CancellaImmagine"
        VisualizzaLogoInDocumenti.Checked = False
        VisualizzaLogoInStampa.Checked = False
        Modificato = True
    End Sub
    Private Sub SelezionaImmagineFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaImmagineFull.Click
        OpenFileDialog1.Filter = "File immagine|*.bmp;*.jpg;*.png|Tutti i file|*.*"""
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Seleziona immagine per Logo Azienda..."
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then

            ' The image is loaded to check its size: wider than 15000 or taller than 3000 pixels
            ' is refused.
            Dim Immagine As Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)

            If Immagine.Width > 15000 Or Immagine.Height > 3000 Then
                MsgBox("Risoluzione immagine troppo grande!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim File As New IO.FileInfo(OpenFileDialog1.FileName)
            ' The length in bytes divided by 1048576 gives megabytes; a 6291456-byte file gives 6
            ' and is refused against the 5 MB limit.
            Dim DimensioneMB As Double = File.Length / 1048576

            If DimensioneMB > 5 Then
                MsgBox("File immagine troppo grande!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' The picture box loads the image from the path, and the path is kept in
            ' PercorsoImmagineFull.
            LogoAziendaFull.ImageLocation = OpenFileDialog1.FileName
            PercorsoImmagineFull.Text = OpenFileDialog1.FileName
            LogoFull.Checked = True
            Modificato = True

            ' When neither display option is ticked, the documents option is ticked so the new
            ' logo is used.
            If VisualizzaLogoInDocumenti.Checked = False And VisualizzaLogoInStampa.Checked = False Then VisualizzaLogoInDocumenti.Checked = True

        End If

    End Sub
    Private Sub LogoFull_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LogoFull.MouseUp
        Modificato = True
    End Sub

    Private Sub LogoStandard_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LogoStandard.MouseUp
        Modificato = True
    End Sub

    Private Sub ClausoleRiparazione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClausoleRiparazioni.TextChanged
        Modificato = True
    End Sub

    Private Sub ClausoleInterventi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClausoleInterventi.TextChanged
        Modificato = True
    End Sub

    Private Sub ConfiguraIncaricati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraIncaricati.Click
        ' Disposing the default F_DatiCombo instance makes the next access create a fresh one; the
        ' error is ignored if nothing can be disposed.
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Incaricati Scheda Assistenza"
        ' This key sets the list F_DatiCombo works on; it is the same value CaricaComboIncaricati
        ' filters on, and it is reset after the dialog closes.
        g_RiferimentoCombo = "F_SchedaAssistenza_Incaricati"
        AggiornaComboIncaricati = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""

    End Sub

    ''' <summary>
    ''' Rebuilds the incaricato combo from TabellaDatiCombo in NumeroRiga order, with an empty first
    ''' entry. The text typed before the rebuild is saved and restored, and errors are ignored.
    ''' </summary>
    Public Sub CaricaComboIncaricati()
        On Error Resume Next
        Dim Comando As New MySqlCommand

        Dim INC As String = PermessiCloudInterventiIncaricato.Text
        PermessiCloudInterventiIncaricato.Text = ""

        PermessiCloudInterventiIncaricato.Items.Clear()
        PermessiCloudInterventiIncaricato.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'F_SchedaAssistenza_Incaricati' ORDER BY NumeroRiga"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Dim Reader As MySqlDataReader
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            While Reader.Read
                ' Blank descriptions are skipped so only one empty entry, the first, remains.
                If Reader("Descrizione") <> "" Then PermessiCloudInterventiIncaricato.Items.Add(Reader("Descrizione"))
            End While
        End If
        Reader.Close()
        PermessiCloudInterventiIncaricato.Text = INC

        On Error GoTo 0
    End Sub

    Private Sub PermessiCloudScadenzario_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PermessiCloudScadenzario.CheckedChanged
        ' The read-only option is enabled only while its parent permission is ticked, and
        ' unticking the parent also clears it.
        PermessiCloudScadenzarioSoloConsultazione.Enabled = PermessiCloudScadenzario.Checked
        If PermessiCloudScadenzario.Checked = False Then PermessiCloudScadenzarioSoloConsultazione.Checked = False
    End Sub

    Private Sub PermessiCloudDocumenti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PermessiCloudDocumenti.CheckedChanged
        PermessiCloudDocumentiSoloConsultazione.Enabled = PermessiCloudDocumenti.Checked
        If PermessiCloudDocumenti.Checked = False Then PermessiCloudDocumentiSoloConsultazione.Checked = False
    End Sub

    Private Sub PermessiCloudInterventi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PermessiCloudInterventi.CheckedChanged
        PermessiCloudInterventiSoloConsultazione.Enabled = PermessiCloudInterventi.Checked
        ' Unticking interventions also clears its read-only option and the chosen incaricato.
        PermessiCloudInterventiIncaricato.Enabled = PermessiCloudInterventi.Checked
        If PermessiCloudInterventi.Checked = False Then
            PermessiCloudInterventiSoloConsultazione.Checked = False
            PermessiCloudInterventiIncaricato.Text = ""
        End If
    End Sub

    Private Sub IndiceUtenteDispositiviMobili_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiceUtenteDispositiviMobili.TextChanged
        ' Indice 0 means a new mobile user: both groups are disabled and the button reads
        ' Inserisci; otherwise they are enabled and it reads Modifica.
        If Val(IndiceUtenteDispositiviMobili.Text) = 0 Then
            GroupBox19.Enabled = False
            GroupBox47.Enabled = False
            InserisciUtenteDispositiviMobili.Text = "Inserisci"
        Else
            GroupBox19.Enabled = True
            GroupBox47.Enabled = True
            InserisciUtenteDispositiviMobili.Text = "Modifica"
        End If

        ' An administrator gets no individual permissions, so all are cleared and GroupBox19 is
        ' disabled again, overriding the enable just above.
        If AmministratoreCloud.Checked = True Then
            PermessiCloudAnagrafiche.Checked = False
            PermessiCloudArticoli.Checked = False
            PermessiCloudScadenzario.Checked = False
            PermessiCloudScadenzarioSoloConsultazione.Checked = False
            PermessiCloudInterventi.Checked = False
            PermessiCloudInterventiSoloConsultazione.Checked = False
            PermessiCloudInterventiIncaricato.Text = ""
            PermessiCloudFatturazioneElettronica.Checked = False
            GroupBox19.Enabled = False
        Else
            GroupBox19.Enabled = True
        End If
    End Sub

    Private Sub AmministratoreCloud_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmministratoreCloud.CheckedChanged
        ' Ticking administrator clears every individual cloud permission and locks their group;
        ' unticking re-enables the group without restoring any ticks.
        If AmministratoreCloud.Checked = True Then
            PermessiCloudAnagrafiche.Checked = False
            PermessiCloudArticoli.Checked = False
            PermessiCloudScadenzario.Checked = False
            PermessiCloudScadenzarioSoloConsultazione.Checked = False
            PermessiCloudInterventi.Checked = False
            PermessiCloudInterventiSoloConsultazione.Checked = False
            PermessiCloudInterventiIncaricato.Text = ""
            PermessiCloudFatturazioneElettronica.Checked = False
            GroupBox19.Enabled = False
        Else
            GroupBox19.Enabled = True
        End If
    End Sub

    Private Sub Magazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Magazzino.SelectedIndexChanged
        ' The two combos hold matching lists at the same indexes, so choosing an entry in one sets
        ' the other to the item at that index.
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)
    End Sub

    Private Sub CodiceMagazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceMagazzino.SelectedIndexChanged
        Magazzino.Text = Magazzino.Items(CodiceMagazzino.SelectedIndex)
    End Sub

End Class
