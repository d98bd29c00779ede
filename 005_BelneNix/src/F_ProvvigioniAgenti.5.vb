' Exports the agent-commission grid to Excel or to a semicolon-separated text file, marks fully
' covered commissions as paid in the database, and handles the "from"/"to" date fields. Both
' exports share SaveFileDialog1 and ProgressBarMenu, advancing the bar one step per grid row.
' After a successful export, TimerProgressBarEsportazione resets the bar. A failed Excel export
' offers the text export as a fallback. The date fields use a label as a placeholder and exchange
' the chosen date with F_Calendario through g_DataSelezionata.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class F_ProvvigioniAgenti
    Inherits System.Windows.Forms.Form

    ' Export Griglia in Excel 
    Public Sub EsportaExcel()

        ' Any runtime error from here jumps to errore, which restores the cursor, reports the
        ' error and offers EsportaTXT instead.
        On Error GoTo errore

        ' An empty grid stops here, before a dialog opens or Excel starts.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Filtro estensione 
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        ' Nome file
        SaveFileDialog1.FileName = "BelneNix_Provvigioni"
        ' Titolo della finestra di dialogo
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        ' Cartella iniziale
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim xls_percorso As String

        ' Cancelling the dialog exits with the progress bar and cursor untouched.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            xls_percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim b As Integer
        Dim a As String
        Dim objexcel, objwb, objws

        ' The maximum equals the row count so that the bar is full after the loop's last
        ' increment.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ' Imposto il valore minimo a 0
        ProgressBarMenu.Value = 0

        'Se il file esiste già viene cancellato
        If File.Exists(xls_percorso) Then File.Delete(xls_percorso)

        'Cursore in attesa
        Cursor = Cursors.WaitCursor

        ' This late-bound COM call needs Excel registered on the machine; if it is not, the error
        ' goes to errore.
        objexcel = CreateObject("Excel.Application")
        objwb = objexcel.Workbooks.Add
        objws = objwb.Worksheets(1)

        ' Grid columns 1, 3, 4, 5, 6 and 7 map to sheet columns A to F; columns 0 and 2 are not
        ' exported.
        objws.Range("A1").Value = Griglia.Columns(1).HeaderText
        objws.Range("B1").Value = Griglia.Columns(3).HeaderText
        objws.Range("C1").Value = Griglia.Columns(4).HeaderText
        objws.Range("D1").Value = Griglia.Columns(5).HeaderText
        objws.Range("E1").Value = Griglia.Columns(6).HeaderText
        objws.Range("F1").Value = Griglia.Columns(7).HeaderText


        ' Larghezza colonne
        objws.Range("A1").ColumnWidth = 20
        objws.Range("B1").ColumnWidth = 40
        objws.Range("C1").ColumnWidth = 40
        objws.Range("D1").ColumnWidth = 12
        objws.Range("E1").ColumnWidth = 12
        objws.Range("F1").ColumnWidth = 10

        objws.Range("A1:B1:C1:D1:E1:F1").Font.Bold = True
        objws.Range("A1:B1:C1:D1:E1:F1").Interior.Color = Color.Gray
        objws.Range("A1:B1:C1:D1:E1:F1").Font.Color = Color.White

        ' Grid row b goes to sheet row b + 2 because row 1 holds the headers, so b = 0 fills
        ' A2:F2.
        For b = 0 To Griglia.RowCount - 1

            ' Imposto le celle come stringa per poi forzare il formato al numerico, senza il "'"
            a = "A" & (b + 2) & ":B" & (b + 2) & ":C" & (b + 2) & ":F" & (b + 2)
            ' The text format is set before the value is written, so Excel keeps the value as
            ' typed and needs no leading apostrophe.
            objws.Range(a).NumberFormat = "@"
            a = "D" & (b + 2) & ":E" & (b + 2)
            ' Columns D and E get g_FormatoNumeri and receive values passed through
            ' ConvertiInNumeroPerDB rather than the grid's display text.
            objws.Range(a).NumberFormat = g_FormatoNumeri

            a = "A" & (b + 2)
            objws.Range(a).Value = Griglia.Rows(b).Cells(1).FormattedValue
            a = "B" & (b + 2)
            objws.Range(a).Value = Griglia.Rows(b).Cells(3).FormattedValue
            a = "C" & (b + 2)
            objws.Range(a).Value = Griglia.Rows(b).Cells(4).FormattedValue

            a = "D" & (b + 2)
            objws.Range(a).Value = ConvertiInNumeroPerDB(Griglia.Rows(b).Cells(5).FormattedValue)
            a = "E" & (b + 2)
            objws.Range(a).Value = ConvertiInNumeroPerDB(Griglia.Rows(b).Cells(6).FormattedValue)


            a = "F" & (b + 2)
            ' A stored value of 1 becomes "Si"; any other value becomes "No".
            If Griglia.Rows(b).Cells(7).Value = 1 Then
                objws.Range(a).Value = "Si"
            Else
                objws.Range(a).Value = "No"
            End If

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next


        ' The workbook is saved before Excel quits, so an error in SaveAs skips Quit and goes
        ' straight to errore.
        objwb.SaveAs(xls_percorso)
        objexcel.Quit()

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        ' The timer's Tick handler later sets the bar back to zero and stops the timer.
        TimerProgressBarEsportazione.Start()

        BringToFront()

        On Error GoTo 0
        Exit Sub

' Cursor reset comes first so the error dialogs do not show a wait cursor.
errore:

        Cursor = Cursors.Default

        ' Error code 57 gets the "file in use" message; every other code is shown with its number
        ' and description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If


        ' Answering Yes runs EsportaTXT, which opens its own save dialog and starts from an empty
        ' progress bar.
        Select Case MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            Case MsgBoxResult.No
                Exit Sub
            Case MsgBoxResult.Yes
                EsportaTXT()
        End Select

    End Sub

    ' Export Griglia in txt 
    Public Sub EsportaTXT()

        ' Filtro estensione 
        SaveFileDialog1.Filter = "File TXT|*.txt"
        ' Nome file
        SaveFileDialog1.FileName = "BelneNix_Provvigioni"
        ' Titolo della finestra di dialogo
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        ' Cartella iniziale
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        Dim xls_percorso As String

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            xls_percorso = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        Dim b As Integer

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If File.Exists(xls_percorso) Then File.Delete(xls_percorso)

        Cursor = Cursors.WaitCursor

        ' Append mode still produces a fresh file, because any existing file was deleted just
        ' above.
        Dim objWriter As New System.IO.StreamWriter(xls_percorso, True)

        For b = 0 To Griglia.RowCount - 1

            ' Each line holds the six exported columns' display text, each followed by a
            ' semicolon; column 7 is written as shown in the grid, not as Si/No.
            objWriter.WriteLine(Griglia.Rows(b).Cells(1).FormattedValue & ";" & Griglia.Rows(b).Cells(3).FormattedValue & ";" & Griglia.Rows(b).Cells(4).FormattedValue & ";" & Griglia.Rows(b).Cells(5).FormattedValue & ";" & Griglia.Rows(b).Cells(6).FormattedValue & ";" & Griglia.Rows(b).Cells(7).FormattedValue & ";")

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        objWriter.Close()

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        BringToFront()


        On Error GoTo 0
        Exit Sub

    End Sub

    ''' <summary>
    ''' Fires once after an export, clears the progress bar and disables itself until the next
    ''' export starts it.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub


    ' Sulla griglia dettagli effettuo il saldo delle provvigioni visualizzate
    Private Sub SaldaProvvigioniVisualizzate_LinkClicked(sender As Object, e As EventArgs) Handles SaldaProvvigioniVisualizzate.LinkClicked

        Dim Comando As New MySqlCommand

        Dim i As Integer
        Dim Condizione As String = ""

        ' Answering No leaves both the database and the grid unchanged.
        If MsgBox("Impostare come 'Pagate' le provvigioni visualizzate?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        Cursor = Cursors.WaitCursor

        For i = 0 To Griglia.RowCount - 1

            ' Only rows where column 6 equals column 5 after numeric conversion are marked paid;
            ' other rows are skipped.
            If ConvertiInNumero(Griglia.Rows(i).Cells(6).FormattedValue) = ConvertiInNumero(Griglia.Rows(i).Cells(5).FormattedValue) Then

                Condizione &= "UPDATE TabellaMovimentiAgenti SET "
                Condizione &= "ProvvigionePagata = 1 "
                ' Column 0 holds the row key; Val takes its leading numeric part, so non-numeric
                ' text gives 0.
                Condizione &= "WHERE Indice = " & Val(Griglia.Rows(i).Cells(0).FormattedValue) & ";"

                ' Cambio pagata sulla griglia
                Griglia.Rows(i).Cells(7).Value = 1

            End If

        Next

        ' All collected UPDATE statements run as one command; if no row qualified, nothing is sent
        ' and nothing is logged.
        If Condizione <> "" Then

            Comando.CommandText = Condizione
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()

            If g_DisabilitaLogOperazioni = False Then
                ' The log entry records the agent shown in the form, not the count of updated
                ' rows.
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Saldo multiplo provvigioni agente (" & CodiceAgente.Text & " - " & Agente.Text & ")", False)
            End If

        End If

        ' Aggiorno la griglia
        IndiceDocumento.Text = ""
        ' IndiceDocumento is cleared before the reload, and the reloaded data replaces the grid
        ' edits made in the loop.
        AggiornaGrigliaDettaglio()
        Griglia.ClearSelection()

        ' Calcolo i totali
        CalcolaTotaleProvvigioni()

        Cursor = Cursors.Default

    End Sub


    ' Apre il calendario e al click restituisce in pagina la data selezionata
    Private Sub LabelDal_Click(sender As System.Object, e As System.EventArgs) Handles LabelDal.Click

        On Error Resume Next

        ' The field's current text is passed to F_Calendario, which writes the chosen date back to
        ' g_DataSelezionata.
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()

        ' la data selezionata è stata confermata
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If

        AggiornaGriglia()

        Dal.Focus()

        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' LabelDal works as a placeholder over the box and is hidden while the box has focus.
    ''' </summary>
    Private Sub Dal_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.GotFocus
        Me.LabelDal.Visible = False
        If Dal.Text <> "" Then
            Dal.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Label visibility is decided on the text before it is normalised below.
    ''' </summary>
    Private Sub Dal_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.LostFocus

        If Dal.Text = "" Then
            Me.LabelDal.Visible = True
        Else
            Me.LabelDal.Visible = False
        End If

        ' Text that does not normalise to a valid date is cleared, and the TextChanged handler
        ' then decides the label's visibility.
        Dal.Text = ConvertiInData(Dal.Text)
        If IsDateCris(Dal.Text) = False Then Dal.Text = ""

    End Sub

    ''' <summary>
    ''' The placeholder shows only when the box is empty and not focused.
    ''' </summary>
    Private Sub Dal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.TextChanged
        If Dal.Text = "" And Dal.Focused = False Then
            Me.LabelDal.Visible = True
        Else
            Me.LabelDal.Visible = False
        End If
    End Sub

    ' Apre il calendario e al click restituisce in pagina la data selezionata
    Private Sub LabelAl_Click(sender As System.Object, e As System.EventArgs) Handles LabelAl.Click

        On Error Resume Next

        ' Same flow as LabelDal_Click, applied to the "to" date field.
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()

        ' la data selezionata è stata confermata
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If

        AggiornaGriglia()

        Al.Focus()

        On Error GoTo 0

    End Sub

End Class
