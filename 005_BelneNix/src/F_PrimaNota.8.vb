' Handles the prima nota form's export of grid rows to a semicolon-separated text file, with a
' progress bar that a timer resets once the export finishes. It also manages the "Dal" and "Al"
' date boxes and the description and subject search boxes, each of which has a label that shows
' only while its box is empty and unfocused. The date boxes take a value from the F_Calendario
' dialog through the shared g_DataSelezionata variable, or are checked when focus leaves them, and
' picking a date refreshes the grid.
Imports System
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Math
Imports System.Drawing.Drawing2D
Partial Public Class F_PrimaNota
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancelling the dialog exits before anything is touched. Each grid row becomes one line
    ''' holding the formatted text of cells 4 through 11, each followed by ";". A row showing a..h
    ''' is written as "a;b;c;d;e;f;g;h;", with a trailing separator.
    ''' </summary>
    Public Sub EsportaTXT()
        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_PrimaNota"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"

        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim Sx As String
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Sx = SaveFileDialog1.FileName
        Else : Exit Sub
        End If


        Dim indice As Integer
        ' Maximum equals RowCount and the loop adds one per row, so the bar ends exactly full. A
        ' grid with zero rows writes an empty file.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' Se esite viene cancellato
        If System.IO.File.Exists(Sx) = True Then
            ' The writer below opens in append mode, so without this delete the new rows would
            ' follow the old file's content.
            System.IO.File.Delete(Sx)
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim objWriter As StreamWriter ' Indispensabile per la scrittura del file
        objWriter = New StreamWriter(Sx, True)

        For indice = 0 To Griglia.RowCount - 1

            ' FormattedValue writes the text as the grid displays it, including any cell
            ' formatting, rather than the raw cell value.
            objWriter.WriteLine(Griglia.Rows(indice).Cells(4).FormattedValue & ";" & Griglia.Rows(indice).Cells(5).FormattedValue & ";" & Griglia.Rows(indice).Cells(6).FormattedValue & ";" & Griglia.Rows(indice).Cells(7).FormattedValue & ";" & Griglia.Rows(indice).Cells(8).FormattedValue & ";" & Griglia.Rows(indice).Cells(9).FormattedValue & ";" & Griglia.Rows(indice).Cells(10).FormattedValue & ";" & Griglia.Rows(indice).Cells(11).FormattedValue & ";")

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        ' Closing flushes the buffered lines to disk before the completion message is shown.
        objWriter.Close()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' The bar stays full until the timer's first tick clears it.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Runs once: it zeroes the bar and then stops itself.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub
    Private Sub LabelDal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDal.Click

        On Error Resume Next
        ' g_DataSelezionata carries the current text into F_Calendario and the chosen date back.
        ' An empty result leaves the box as it was, but the grid is refreshed anyway.
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        ' PORTARE IL FUOCO
        Dal.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Selecting all lets typing replace an existing date instead of inserting into it.
    ''' </summary>
    Private Sub Dal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.GotFocus
        LabelDal.Visible = False
        If Dal.Text <> "" Then
            Dal.SelectAll()
        End If
    End Sub

    Private Sub Dal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.LostFocus
        ' Controlla se è vuoto
        If Dal.Text = "" Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If
        ' Label visibility was set from the text as typed. If the converted text fails IsDateCris,
        ' clearing it raises TextChanged, which then decides the label again.
        Dal.Text = ConvertiInData(Dal.Text)
        If IsDateCris(Dal.Text) = False Then
            Dal.Text = ""
        End If
    End Sub

    Private Sub Dal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.TextChanged
        ' The label returns only when the box is both empty and unfocused, so emptying it while
        ' typing does not cover the caret.
        If Dal.Text = "" And Not Dal.Focused Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If

        If IsDateCris(Dal.Text) Then
        End If
    End Sub
    Private Sub LabelAl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAl.Click
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        ' PORTARE IL FUOCO
        Al.Focus()
        On Error GoTo 0
    End Sub

    Private Sub Al_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.GotFocus
        LabelAl.Visible = False
        If Al.Text <> "" Then
            Al.SelectAll()
        End If
    End Sub

    Private Sub Al_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.LostFocus
        ' controlla se è vuoto
        If Al.Text = "" Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
        Al.Text = ConvertiInData(Al.Text)
        If IsDateCris(Al.Text) = False Then
            Al.Text = ""
        End If
    End Sub

    Private Sub Al_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Not Al.Focused Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If

        ' A valid end date changes the totals caption to "Totali al:" with that date. Anything
        ' else restores the plain "Totali".
        If IsDateCris(Al.Text) Then
            LabelDataAl.Text = Al.Text
            LabelTotaliGenerali.Text = "Totali al:"
        Else
            LabelDataAl.Text = ""
            LabelTotaliGenerali.Text = "Totali"
        End If

    End Sub

    ''' <summary>
    ''' Clicking the label sends focus to the search box behind it, and that box's GotFocus keeps
    ''' the label hidden.
    ''' </summary>
    Private Sub LabelDescrizione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDescrizione.Click
        LabelDescrizione.Visible = False
        DescrizioneRic.Focus()
    End Sub

    Private Sub DescrizioneRic_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneRic.GotFocus
        LabelDescrizione.Visible = False
        If DescrizioneRic.Text <> "" Then
            DescrizioneRic.SelectAll()
        End If
    End Sub

    Private Sub DescrizioneRic_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneRic.LostFocus
        ' controlla se è vuoto
        If DescrizioneRic.Text = "" Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
    End Sub

    Private Sub DescrizioneRic_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneRic.TextChanged
        If DescrizioneRic.Text = "" And Not DescrizioneRic.Focused Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
    End Sub

    Private Sub LabelSoggetto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSoggetto.Click
        LabelSoggetto.Visible = False
        SoggettoRic.Focus()
    End Sub

    Private Sub SoggettoRic_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SoggettoRic.GotFocus
        LabelSoggetto.Visible = False
        If SoggettoRic.Text <> "" Then
            SoggettoRic.SelectAll()
        End If
    End Sub

    Private Sub SoggettoRic_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SoggettoRic.LostFocus
        ' Controlla se è vuoto
        If SoggettoRic.Text = "" Then
            LabelSoggetto.Visible = True
        Else
            LabelSoggetto.Visible = False
        End If
    End Sub

    Private Sub SoggettoRic_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SoggettoRic.TextChanged
        If SoggettoRic.Text = "" And Not SoggettoRic.Focused Then
            LabelSoggetto.Visible = True
        Else
            LabelSoggetto.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Disposing after the modal dialog closes means the next access builds a new default form. The
    ''' account grid and totals are then recomputed so they reflect any edits made in the dialog.
    ''' </summary>
    Private Sub ApriTabellaConti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriTabellaConti.Click
        F_ContiPrimaNota.ShowDialog()
        F_ContiPrimaNota.Dispose()
        AggiornaGrigliaConti()
        CalcolaTotali()
    End Sub

    ''' <summary>
    ''' Enter (13) moves focus to Descrizione. Marking only Enter as handled keeps it out of the
    ''' box, while every other key is typed normally.
    ''' </summary>
    Private Sub DescrizionePagamento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DescrizionePagamento.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 Then
            Descrizione.Focus()
        End If
        e.Handled = KeyAscii = 13
    End Sub

    Private Sub Entrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Entrate.TextChanged

    End Sub

    ''' <summary>
    ''' Records the index of the topmost displayed row whenever the mouse is released over the grid,
    ''' which also captures scrolling done with the scrollbar.
    ''' </summary>
    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
    End Sub
End Class
