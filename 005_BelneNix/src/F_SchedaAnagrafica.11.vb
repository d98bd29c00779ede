' Handles the destinations, agent, credit and e-invoicing parts of the contact record form.
' Destinations go through a DataGridView (Griglia) used as an in-memory list. CaricaDestinazioni
' fills it from the cached DataSet. The entry fields and the insert button add or overwrite rows.
' Clicks on the grid load, delete or flag rows, and SalvaDestinazioni replaces the database rows
' for the contact with the grid contents and then reloads. The hidden RigaSelezionata text holds
' the index of the row being edited, and Modificato records unsaved changes. The other handlers
' keep agent combos, the attachment counter and the mutually exclusive customer-type checkboxes in
' step.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Data.Sql
Imports System.Linq
Imports System

Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the entry fields into the grid. It overwrites the row named by RigaSelezionata, or
    ''' appends a new row when RigaSelezionata is empty. Grid columns 0–8 hold code, name, address,
    ''' postcode, town, province, country, phone and notes. Column 9 acts as the delete button,
    ''' column 10 holds the default flag as 1/0, and column 11 holds the zone.
    ''' </summary>
    Private Sub InserisciDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciDestinazione.Click

        If RagioneSocialeDestinazione.Text = "" Then

            MsgBox("Attenzione, valorizzare la denominazione.", vbCritical)
            RagioneSocialeDestinazione.Focus()

        Else


            ' A blank code skips the duplicate check entirely, so several destinations may have no
            ' code.
            If Trim(CodiceDestinazione.Text) <> "" Then

                If CodiceDestinazioneEsistente(CodiceDestinazione.Text) = True Then

                    MsgBox("Attenzione, il codice destinazione è già stato utilizzato!", vbCritical)
                    RagioneSocialeDestinazione.Focus()

                    Exit Sub

                End If

            End If


            ' RigaSelezionata is set by a click on a grid row. A non-empty value means the fields
            ' were loaded from that row and are being edited in place. Val turns its text into the
            ' row index.
            If RigaSelezionata.Text <> "" Then

                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(0).Value = Trim(CodiceDestinazione.Text)
                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(1).Value = RagioneSocialeDestinazione.Text
                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(2).Value = IndirizzoDestinazione.Text
                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(3).Value = CapDestinazione.Text
                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(4).Value = ComuneDestinazione.Text
                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(5).Value = ProvinciaDestinazione.Text
                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(6).Value = StatoDestinazione.Text
                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(7).Value = TelefonoDestinazione.Text
                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(8).Value = NoteDestinazione.Text
                ' Boolean.GetHashCode returns 1 for True and 0 for False, so the flag is stored as
                ' the same 1/0 that column 10 uses elsewhere.
                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(10).Value = Predefinita.Checked.GetHashCode
                Griglia.Rows(Val(RigaSelezionata.Text)).Cells(11).Value = ZonaDestinazione.Text

                ' Resetting the index makes the next insert append unless another row is clicked
                ' first.
                RigaSelezionata.Text = ""

            Else

                ' Rows.Add(1) appends one empty row, which is then the row at RowCount - 1.
                Griglia.Rows.Add(1)

                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = Trim(CodiceDestinazione.Text)
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = RagioneSocialeDestinazione.Text
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = IndirizzoDestinazione.Text
                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = CapDestinazione.Text
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = ComuneDestinazione.Text
                Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = ProvinciaDestinazione.Text
                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = StatoDestinazione.Text
                Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = TelefonoDestinazione.Text
                Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = NoteDestinazione.Text
                Griglia.Rows(Griglia.RowCount - 1).Cells(10).Value = Predefinita.Checked.GetHashCode
                Griglia.Rows(Griglia.RowCount - 1).Cells(11).Value = ZonaDestinazione.Text

            End If

            Modificato = True

            ' Clearing the fields after each insert leaves the form ready for the next
            ' destination.
            PulisciCampiDestinazione()
            RagioneSocialeDestinazione.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Marking every key as handled stops the grid from acting on keyboard editing and navigation.
    ''' Rows are changed only through the entry fields and mouse clicks.
    ''' </summary>
    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        e.Handled = True

    End Sub

    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp

        ' Any runtime error in this handler is skipped and execution moves to the next statement,
        ' for example when a click leaves the grid with no current row.
        On Error Resume Next

        ' Column 9 works as a delete button. The clicked row is removed at once, and the fields
        ' and edit index are reset so that no stale index points past the shortened list.
        If Griglia.CurrentCellAddress.X = 9 Then

            Griglia.Rows.RemoveAt(Griglia.CurrentRow.Index)

            PulisciCampiDestinazione()

            RigaSelezionata.Text = ""

            Modificato = True

        Else

            ' Remembering the clicked row lets TogliAltrePredefinite skip it and lets a following
            ' insert overwrite it.
            RigaSelezionata.Text = Griglia.CurrentRow.Index()

            ' Column 10 toggles the default flag. All other rows are first set to 0, then this row
            ' flips. With row 0 flagged, clicking row 2 gives row 0 = 0 and row 2 = 1. Clicking
            ' row 2 again leaves no default at all.
            If Griglia.CurrentCellAddress.X = 10 Then

                TogliAltrePredefinite()

                If Griglia.Rows(Griglia.CurrentRow.Index()).Cells(10).Value = 1 Then
                    Griglia.Rows(Griglia.CurrentRow.Index()).Cells(10).Value = 0
                Else
                    Griglia.Rows(Griglia.CurrentRow.Index()).Cells(10).Value = 1
                End If

                ' After a toggle the fields are cleared and the edit index dropped, so the click
                ' does not also start an edit of that row.
                PulisciCampiDestinazione()

                RigaSelezionata.Text = ""

                Modificato = True

            Else

                ' Any other column loads the row into the entry fields for editing. FormattedValue
                ' gives text even for empty cells.
                CodiceDestinazione.Text = Griglia.Rows(Griglia.CurrentRow.Index()).Cells(0).FormattedValue
                RagioneSocialeDestinazione.Text = Griglia.Rows(Griglia.CurrentRow.Index()).Cells(1).FormattedValue
                IndirizzoDestinazione.Text = Griglia.Rows(Griglia.CurrentRow.Index()).Cells(2).FormattedValue
                CapDestinazione.Text = Griglia.Rows(Griglia.CurrentRow.Index()).Cells(3).FormattedValue
                ComuneDestinazione.Text = Griglia.Rows(Griglia.CurrentRow.Index()).Cells(4).FormattedValue
                ProvinciaDestinazione.Text = Griglia.Rows(Griglia.CurrentRow.Index()).Cells(5).FormattedValue
                StatoDestinazione.Text = Griglia.Rows(Griglia.CurrentRow.Index()).Cells(6).FormattedValue
                TelefonoDestinazione.Text = Griglia.Rows(Griglia.CurrentRow.Index()).Cells(7).FormattedValue
                NoteDestinazione.Text = Griglia.Rows(Griglia.CurrentRow.Index()).Cells(8).FormattedValue
                ' Converti10 turns the stored flag back into the checkbox state.
                Predefinita.Checked = Converti10(Griglia.Rows(Griglia.CurrentRow.Index()).Cells(10).Value)
                ZonaDestinazione.Text = Griglia.Rows(Griglia.CurrentRow.Index()).Cells(11).FormattedValue

            End If

        End If

        On Error GoTo 0

    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Columns 9 and 10 behave as buttons in Griglia_MouseUp, so the hand cursor marks them as
    ''' clickable.
    ''' </summary>
    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove

        If e.ColumnIndex = 9 Or e.ColumnIndex = 10 Then

            Cursor = Cursors.Hand

        Else

            Cursor = Cursors.Default

        End If

    End Sub

    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress

        ' Escape (character 27) abandons the current edit by clearing the fields and the
        ' selection. Every other character is swallowed, like keys in Griglia_KeyDown.
        If Asc(e.KeyChar) = Keys.Escape Then

            PulisciCampiDestinazione()

            Griglia.ClearSelection()

            Exit Sub

        End If

        e.Handled = True

    End Sub

    ''' <summary>
    ''' Reads this contact's destinations from the cached table rather than from the database. It
    ''' filters by the numeric record index and orders by the destination table's own Indice.
    ''' </summary>
    Public Sub CaricaDestinazioni()

        Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("IndiceAnagrafica = " & Val(Indice.Text), "Indice")
        Dim Red As DataRow

        If Righe.Count > 0 Then

            ' The grid is hidden while it is rebuilt, which avoids repainting after each added
            ' row. It is detached from any data source so that Rows.Add can be used.
            Griglia.Visible = False
            Griglia.DataSource = Nothing
            Griglia.RowCount = 0
            Griglia.Refresh()

            For Each Red In Righe

                Griglia.Rows.Add(1)
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = Red.Item("CodiceDestinazione").ToString
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = Red.Item("RagioneSocialeDestinazione")
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = Red.Item("IndirizzoDestinazione")
                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = Red.Item("CapDestinazione")
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = Red.Item("ComuneDestinazione")
                Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = Red.Item("ProvinciaDestinazione")
                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = Red.Item("StatoDestinazione")
                Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = Red.Item("TelefonoDestinazione")
                Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = Red.Item("NoteDestinazione")
                Griglia.Rows(Griglia.RowCount - 1).Cells(10).Value = Red.Item("Predefinita")
                Griglia.Rows(Griglia.RowCount - 1).Cells(11).Value = Red.Item("ZonaDestinazione")

            Next

            Griglia.Visible = True

        Else

            ' With no destinations for the contact, the entry fields are cleared and
            ' DimensionaGriglia is called instead of filling rows.
            PulisciCampiDestinazione()

            DimensionaGriglia()

        End If

        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Saves all destinations as one batch on a single command. The batch starts with a DELETE of
    ''' every row for this contact and then has one INSERT per grid row, so the table ends up
    ''' matching the grid exactly. An empty grid runs only the DELETE and removes all destinations.
    ''' </summary>
    Public Sub SalvaDestinazioni()

        Dim Vettore As New MySqlCommand

        g_Comando = "DELETE from TabellaDestinazioniAnagrafica where IndiceAnagrafica = " & Val(Indice.Text) & "; "

        ' The contact code is added once and every INSERT in the batch refers to the same
        ' @CodiceAnagrafica parameter.
        Vettore.Parameters.AddWithValue("@CodiceAnagrafica", Convert.ToString(Codice.Text))

        For Riga = 0 To (Griglia.RowCount - 1)

            g_Comando = g_Comando & "INSERT INTO TabellaDestinazioniAnagrafica (IndiceAnagrafica, CodiceAnagrafica, RagioneSocialeDestinazione, IndirizzoDestinazione, CapDestinazione, ComuneDestinazione, ProvinciaDestinazione, StatoDestinazione, TelefonoDestinazione, NoteDestinazione, Predefinita, ZonaDestinazione, CodiceDestinazione) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "@CodiceAnagrafica, "
            ' Each cell value gets its own parameter named by row and column through
            ' ParametroDestinazione, so names never collide across rows. Row 2 column 4 becomes
            ' @D2_4.
            g_Comando = g_Comando & ParametroDestinazione(Vettore, Riga, 1) & ", "
            g_Comando = g_Comando & ParametroDestinazione(Vettore, Riga, 2) & ", "
            g_Comando = g_Comando & ParametroDestinazione(Vettore, Riga, 3) & ", "
            g_Comando = g_Comando & ParametroDestinazione(Vettore, Riga, 4) & ", "
            g_Comando = g_Comando & ParametroDestinazione(Vettore, Riga, 5) & ", "
            g_Comando = g_Comando & ParametroDestinazione(Vettore, Riga, 6) & ", "
            g_Comando = g_Comando & ParametroDestinazione(Vettore, Riga, 7) & ", "
            g_Comando = g_Comando & ParametroDestinazione(Vettore, Riga, 8) & ", "
            ' Column 10 already holds 1 or 0, so it is written into the statement text instead of
            ' as a parameter.
            g_Comando = g_Comando & "" & Griglia.Rows(Riga).Cells(10).Value & ", "
            g_Comando = g_Comando & ParametroDestinazione(Vettore, Riga, 11) & ", "
            ' The code (grid column 0) is bound last because CodiceDestinazione is the last column
            ' listed in the INSERT.
            g_Comando = g_Comando & ParametroDestinazione(Vettore, Riga, 0) & " "
            g_Comando = g_Comando & "); "

        Next

        Vettore.CommandText = g_Comando
        Vettore.Connection = ConnessioneDB
        Vettore.ExecuteNonQuery()
        Vettore.Dispose()

        ' After saving, the cached table is refreshed and the grid rebuilt from it, so the grid
        ' shows what the database now holds.
        CaricaDatasetGenericoDiAppoggio("TabellaDestinazioniAnagrafica")

        Application.DoEvents()

        CaricaDestinazioni()

        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Registers one cell's displayed text as a parameter on the shared command and returns its
    ''' name for use in the SQL text. It must be called on the same command that later runs the
    ''' batch.
    ''' </summary>
    Private Function ParametroDestinazione(ByVal Vettore As MySqlCommand, ByVal Riga As Integer, ByVal Colonna As Integer) As String

        Dim NomeParametro As String = "@D" & Riga & "_" & Colonna

        Vettore.Parameters.AddWithValue(NomeParametro, Convert.ToString(Griglia.Rows(Riga).Cells(Colonna).FormattedValue))

        Return NomeParametro

    End Function

    Public Function StringaCampiDestinazione(ByVal Campo As String) As String

        ' The columns CodiceDestinazione ... ZonaDestinazione of TabellaAnagrafiche hold the named
        ' field of every destination in the grid, one after the other, so that the contacts list
        ' can search a contact by its destinations.
        Dim Colonna As Integer
        Dim Valore As String
        Dim StringaTMP As String = ""

        ' Only the listed field names set a column. Any other name, NoteDestinazione included,
        ' leaves Colonna at its initial 0, the code column.
        Select Case Campo
            Case "CodiceDestinazione"
                Colonna = 0
            Case "RagioneSocialeDestinazione"
                Colonna = 1
            Case "IndirizzoDestinazione"
                Colonna = 2
            Case "CapDestinazione"
                Colonna = 3
            Case "ComuneDestinazione"
                Colonna = 4
            Case "ProvinciaDestinazione"
                Colonna = 5
            Case "StatoDestinazione"
                Colonna = 6
            Case "TelefonoDestinazione"
                Colonna = 7
            Case "ZonaDestinazione"
                Colonna = 11
        End Select

        ' Trimmed non-blank values are joined with " - ". Blanks are skipped, so the values
        ' "Roma", "" and "Milano" give "Roma - Milano". An empty grid returns an empty string.
        For Riga = 0 To (Griglia.RowCount - 1)

            Valore = Trim(Convert.ToString(Griglia.Rows(Riga).Cells(Colonna).FormattedValue))

            If Valore <> "" Then
                If StringaTMP <> "" Then
                    StringaTMP = StringaTMP & " - "
                End If
                StringaTMP = StringaTMP & Valore
            End If

        Next

        Return StringaTMP

    End Function

    ''' <summary>
    ''' Clears the default flag on every row except the one in RigaSelezionata. With no row selected
    ''' it clears all rows, which keeps at most the edited row as default.
    ''' </summary>
    Public Sub TogliAltrePredefinite()

        For Riga = 0 To (Griglia.RowCount - 1)

            If RigaSelezionata.Text <> "" Then

                If Val(RigaSelezionata.Text) <> Riga Then
                    Griglia.Rows(Riga).Cells(10).Value = 0
                End If

            Else

                Griglia.Rows(Riga).Cells(10).Value = 0

            End If

        Next

    End Sub

    ''' <summary>
    ''' The insert button takes the name field's colour only when a name is typed, matching the
    ''' check in InserisciDestinazione. The package-label print is enabled only in that case too.
    ''' </summary>
    Private Sub RagioneSocialeDestinazione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.TextChanged

        If RagioneSocialeDestinazione.Text = "" Then

            InserisciDestinazione.BackColor = Cancella.BackColor
            InserisciDestinazione.UseVisualStyleBackColor = True

            StampaFoglioAdesivoPerPacchi.Enabled = False

        Else

            InserisciDestinazione.BackColor = RagioneSociale.BackColor

            StampaFoglioAdesivoPerPacchi.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds both agent combos from the cached TabellaAgenti while keeping their current text.
    ''' Errors, for example a missing table, are skipped line by line.
    ''' </summary>
    Public Sub CaricaAgenti()

        On Error Resume Next

        Dim Riga As Integer
        Dim A As String = Agente.Text

        Agente.Text = ""
        Agente.Items.Clear()

        Agente.Text = A

        A = CodiceAgente.Text

        CodiceAgente.Text = ""
        CodiceAgente.Items.Clear()

        CodiceAgente.Text = A

        ' A blank first item is added to both lists, and then codes and names are added in the
        ' same order. Index i therefore refers to the same agent in both combos, which
        ' Agente_SelectedIndexChanged relies on.
        CodiceAgente.Items.Add("")
        Agente.Items.Add("")

        For Riga = 0 To (DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Count - 1)
            CodiceAgente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Riga).Item("Codice"))
            Agente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Riga).Item("Agente"))
        Next

        On Error GoTo 0

    End Sub

    Private Sub Agente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Agente.SelectedIndexChanged

        Dim TipoProvv As String = ""

        ' The code combo follows the name combo by index, which works only because CaricaAgenti
        ' fills both in parallel.
        CodiceAgente.SelectedIndex = Agente.SelectedIndex

        Dim Agente1 As ParametriAgente = TrovaParametriAgente(CodiceAgente.Text)

        Select Case Agente1.TipoProvvigione
            Case "Al saldo del documento"
                TipoProvv = "saldo documento"
            Case "Su fatturato"
                TipoProvv = "su fatturato"
        End Select

        ' Shows percentage and commission type, for example "5% su fatturato". A type not listed
        ' leaves only the percentage, and a zero percentage blanks the label.
        InfoAgente.Text = Agente1.PercentualeProvvigione & "% " & TipoProvv
        If Agente1.PercentualeProvvigione = 0 Then
            InfoAgente.Text = ""
        End If
        Modificato = True

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The form is passed as a function, so it is evaluated only when the helper invokes it and
        ' not when the worker starts.
        ApriFinestraDaWorker(Me, Function() F_ComunicazioneDataBaseWeb)
    End Sub

    Private Sub ImportoFido_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ImportoFido.KeyPress
        ' Both the point (46) and the comma (44) are turned into a comma, so the amount is always
        ' typed with a comma as the decimal separator.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 44 Then e.KeyChar = ","
    End Sub

    ''' <summary>
    ''' The administrator-only option only has meaning while blocking is on. Turning blocking off
    ''' also unchecks it, so it cannot stay set while disabled.
    ''' </summary>
    Private Sub BloccaSuperamentoFido_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles BloccaSuperamentoFido.CheckedChanged
        If BloccaSuperamentoFido.Checked Then
            SoloSeAmministratore.Enabled = True
        Else
            SoloSeAmministratore.Enabled = False
            SoloSeAmministratore.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Modificato is set on mouse clicks instead of CheckedChanged, so setting these boxes from
    ''' code while loading a record does not mark the form as changed.
    ''' </summary>
    Private Sub SoloSeAmministratore_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles SoloSeAmministratore.MouseUp
        Modificato = True
    End Sub

    Private Sub BloccaSuperamentoFido_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles BloccaSuperamentoFido.MouseUp
        Modificato = True
    End Sub

    Private Sub AvvisaSuperamentoFidoInTuttiIDocumenti_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles AvvisaSuperamentoFidoInTuttiIDocumenti.MouseUp
        Modificato = True
    End Sub

    ''' <summary>
    ''' Sets the attachments button to show the count and a different image when at least one
    ''' attachment exists.
    ''' </summary>
    Public Sub AggiornaLabelAllegati()

        Dim NumeroAllegati As Integer = 0

        Allegati.Text = "Allegati ..."
        Allegati.Image = ImmagineAllegati.Image

        NumeroAllegati = ContaNumeroAllegati(Val(Indice.Text))

        If NumeroAllegati > 0 Then
            Allegati.Text = "Allegati (" & NumeroAllegati & ")"
            Allegati.Image = ImmagineAllegatiPresenti.Image
        Else
            Allegati.Text = "Allegati ..."
            Allegati.Image = ImmagineAllegati.Image
        End If

    End Sub

    Public Function ContaNumeroAllegati(ByVal IndiceDocumentoTMP As Long) As Integer

        Dim Vettore As New MySqlCommand
        Dim MyDataReader As MySqlDataReader
        Dim CommandString As String

        ' The count runs on the separate file connection, filtered to attachments of type
        ' Anagrafiche for this record.
        CommandString = " select Count(*) as SommaFile from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Anagrafiche'"

        Vettore.CommandText = CommandString
        Vettore.Connection = ConnessioneDB_FILE
        MyDataReader = Vettore.ExecuteReader

        ' A COUNT query returns one row. The HasRows and DBNull branches only make the result fall
        ' back to 0.
        If MyDataReader.HasRows Then

            MyDataReader.Read()

            If IsDBNull(MyDataReader("SommaFile")) = False Then
                ContaNumeroAllegati = MyDataReader("SommaFile")
            Else
                ContaNumeroAllegati = 0
            End If

        Else

            ContaNumeroAllegati = 0

        End If

        MyDataReader.Close()

    End Function

    Private Sub Allegati_Click(sender As System.Object, e As System.EventArgs) Handles Allegati.Click

        ' With this license type the attachments window is not opened and only a message is shown.
        If g_TipoLicenza = "SollerixRead" Then

            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        ' The shared global tells the attachments window which kind of record called it. It must
        ' be set before ShowDialog.
        g_ChiChiamaFinestraAllegati = "Anagrafiche"

        F_Allegati.ShowDialog()

        ' ShowDialog blocks until the window closes, so the label is recounted only after
        ' attachments may have been added or removed.
        AggiornaLabelAllegati()

    End Sub

    ''' <summary>
    ''' Applies the customer type (public administration, company or private person) to the
    ''' e-invoicing code field and the required-field colours. Public administration allows 6
    ''' characters and the others 7. For a private person, Cognome and Nome take the required colour
    ''' instead of RagioneSociale.
    ''' </summary>
    Public Sub AggiornaSituazioneCampiPA()

        LabeIdentificativo.Text = ""

        If PubblicaAmministrazione.Checked = True Then

            CodiceUfficio.MaxLength = 6
            LabeIdentificativo.Text = "Codice Uff. / PEC:"
            RagioneSociale.BackColor = Codice.BackColor
            Cognome.BackColor = Color.White
            Nome.BackColor = Color.White

        End If

        If AziendaPrivata.Checked = True Then

            CodiceUfficio.MaxLength = 7
            LabeIdentificativo.Text = "Cod. Dest. / PEC:"
            RagioneSociale.BackColor = Codice.BackColor
            Cognome.BackColor = Color.White
            Nome.BackColor = Color.White

        End If

        If UtentePrivato.Checked = True Then

            CodiceUfficio.MaxLength = 7
            LabeIdentificativo.Text = "Cod. Dest. / PEC:"
            RagioneSociale.BackColor = Color.White
            Cognome.BackColor = g_ColoreCampiObbligatori
            Nome.BackColor = g_ColoreCampiObbligatori

        End If

        ' With no type checked, the code is cleared and the field disabled. The counter is hidden
        ' but its text is still rebuilt below.
        If PubblicaAmministrazione.Checked = False And AziendaPrivata.Checked = False And UtentePrivato.Checked = False Then

            CodiceUfficio.Text = ""
            CodiceUfficio.Enabled = False
            LabelNUmeroCaratteriCodiceUfficio.Visible = False
            RagioneSociale.BackColor = Codice.BackColor
            Cognome.BackColor = Color.White
            Nome.BackColor = Color.White

        End If

        If PubblicaAmministrazione.Checked = True Or AziendaPrivata.Checked = True Or UtentePrivato.Checked = True Then

            CodiceUfficio.Enabled = True
            LabelNUmeroCaratteriCodiceUfficio.Visible = True

        End If

        ' The counter reads "(length di max)". It is grey when empty, red when the length is not
        ' exactly the maximum, and green when it is. A public administration with "ABC" shows "(3
        ' di 6)" in red.
        LabelNUmeroCaratteriCodiceUfficio.Text = "(" & CodiceUfficio.TextLength & " di " & CodiceUfficio.MaxLength & ")"

        If PubblicaAmministrazione.Checked = True Or AziendaPrivata.Checked = True Or UtentePrivato.Checked = True Then

            If CodiceUfficio.TextLength = 0 Then
                LabelNUmeroCaratteriCodiceUfficio.ForeColor = Color.Gray
            ElseIf CodiceUfficio.TextLength <> CodiceUfficio.MaxLength Then
                LabelNUmeroCaratteriCodiceUfficio.ForeColor = Color.Red
            Else
                LabelNUmeroCaratteriCodiceUfficio.ForeColor = Color.Green
            End If

        Else

            LabelNUmeroCaratteriCodiceUfficio.ForeColor = Color.Green

        End If

    End Sub

    ''' <summary>
    ''' The three checkboxes act as a radio group that can also be left all unchecked. Checking one
    ''' unchecks the other two before the field rules are reapplied.
    ''' </summary>
    Private Sub PubblicaAmministrazione_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PubblicaAmministrazione.MouseUp

        If PubblicaAmministrazione.Checked = True Then
            AziendaPrivata.Checked = False
            UtentePrivato.Checked = False
        End If

        AggiornaSituazioneCampiPA()

        Modificato = True

    End Sub

    Private Sub AziendaPrivata_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles AziendaPrivata.MouseUp

        If AziendaPrivata.Checked = True Then
            PubblicaAmministrazione.Checked = False
            UtentePrivato.Checked = False
        End If

        AggiornaSituazioneCampiPA()

        Modificato = True

    End Sub

    Private Sub UtentePrivato_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles UtentePrivato.MouseUp

        If UtentePrivato.Checked = True Then
            PubblicaAmministrazione.Checked = False
            AziendaPrivata.Checked = False
        End If

        AggiornaSituazioneCampiPA()

        Modificato = True

    End Sub

    ''' <summary>
    ''' Repeats the counter colouring from AggiornaSituazioneCampiPA so that the count and colour
    ''' follow every keystroke.
    ''' </summary>
    Private Sub CodiceUfficio_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceUfficio.TextChanged
        Modificato = True
        LabelNUmeroCaratteriCodiceUfficio.Text = "(" & CodiceUfficio.TextLength & " di " & CodiceUfficio.MaxLength & ")"

        If PubblicaAmministrazione.Checked = True Or AziendaPrivata.Checked = True Or UtentePrivato.Checked = True Then

            If CodiceUfficio.TextLength = 0 Then
                LabelNUmeroCaratteriCodiceUfficio.ForeColor = Color.Gray
            ElseIf CodiceUfficio.TextLength <> CodiceUfficio.MaxLength Then
                LabelNUmeroCaratteriCodiceUfficio.ForeColor = Color.Red
            Else
                LabelNUmeroCaratteriCodiceUfficio.ForeColor = Color.Green
            End If

        Else

            LabelNUmeroCaratteriCodiceUfficio.ForeColor = Color.Green

        End If

    End Sub

    Private Sub PEC_TextChanged(sender As System.Object, e As System.EventArgs) Handles PEC.TextChanged
        Modificato = True
    End Sub

    Private Sub IndirizzoStabileOrganizzazione_TextChanged(sender As System.Object, e As System.EventArgs) Handles IndirizzoStabileOrganizzazione.TextChanged
        Modificato = True
    End Sub

End Class
