' Exports the grid's rows to a semicolon-separated text file and manages the filter fields of the
' document list form. The export asks for a path, writes one line per grid row, and fills the
' progress bar. A timer then empties the progress bar after the export ends. Most handlers drive
' placeholder labels laid over the filter boxes: a label hides while its box has focus or text and
' shows again when the box is empty and unfocused. Date boxes can be filled through the calendar
' dialog, which hands its result back in the shared g_DataSelezionata, and are normalised with
' ConvertiInData and IsDateCris when they lose focus. Combo selections and calendar picks call
' AggiornaGriglia to refresh the grid.
Imports VB = Microsoft.VisualBasic
Imports System.ServiceModel
Imports System.Runtime.Serialization.Json
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography
Imports System.IO
Imports Ionic.Zip
Imports System.Net.Mail

Partial Public Class F_ElencoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every row of Griglia to a user-chosen .txt file, one line per row, moving
    ''' ProgressBarMenu along as it goes. It then confirms with a message and starts
    ''' TimerProgressBarEsportazione so the bar is emptied later by the Tick handler.
    ''' </summary>
    Public Sub EsportaTXTDatiAccompagnatori()

        'Filtro il salvataggio
        SaveFileDialog1.Filter = "File TXT|*.txt"

        'Nome di default del File
        SaveFileDialog1.FileName = "BelneNix_ElencoDocumenti"

        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        ' The dialog opens on the current user's desktop, resolved through
        ' Environment.SpecialFolder rather than a fixed path.
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        ' Scelta receives the DialogResult as an Integer, so the OK test below compares enum
        ' values numerically.
        Dim Scelta As Integer
        Dim PathFileTXT As String


        Scelta = SaveFileDialog1.ShowDialog()


        ' On Cancel or close the method returns before the progress bar, the cursor or any file is
        ' touched.
        If Scelta = Windows.Forms.DialogResult.OK Then
            PathFileTXT = SaveFileDialog1.FileName()

        Else


            Exit Sub

        End If

        ' One step per row: after the loop Value equals Maximum, so a full bar means every row was
        ' written; with zero rows the loop never runs and the bar stays at 0.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        Dim cont As Integer

        ' The writer below opens in append mode (second argument True), so an existing file must
        ' be deleted first, or the new rows would be added after its old contents.
        If System.IO.File.Exists(PathFileTXT) = True Then
            System.IO.File.Delete(PathFileTXT)
        End If

        ' The wait cursor stays on until the writer is closed; an exception in between would leave
        ' it set, because the method has no error handler.
        Cursor = Cursors.WaitCursor

        '''''''''''''''''''''''''''''''''''''
        'Creo il file di TXT
        '''''''''''''''''''''''''''''''''''''

        Dim objWriter As New System.IO.StreamWriter(PathFileTXT, True)

        '------------------------------------------------------------------------
        '--------- SALVO ALL'INTERNO DEL FILE TXT
        '------------------------------------------------------------------------
        For cont = 0 To Griglia.RowCount - 1

            ' Uses the first seven cells in column order, with their displayed (FormattedValue)
            ' text, and ends each field with ";". A row showing A, B, C, D, E, F, G becomes the
            ' line "A;B;C;D;E;F;G;" with a trailing separator. The grid must have at least seven
            ' columns.
            objWriter.WriteLine(Griglia.Rows(cont).Cells(0).FormattedValue & ";" & Griglia.Rows(cont).Cells(1).FormattedValue & ";" & Griglia.Rows(cont).Cells(2).FormattedValue & ";" & Griglia.Rows(cont).Cells(3).FormattedValue & ";" & Griglia.Rows(cont).Cells(4).FormattedValue & ";" & Griglia.Rows(cont).Cells(5).FormattedValue & ";" & Griglia.Rows(cont).Cells(6).FormattedValue & ";")



            ' Advances the bar by exactly one per row, which the Maximum set above allows without
            ' going out of range.
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next


        ' Closing flushes the buffered writer, so the file is complete on disk before the
        ' completion message appears.
        objWriter.Close()

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        ' The bar is left full until the timer ticks; TimerProgressBarEsportazione_Tick then
        ' resets it and stops the timer, so it fires once per export.
        TimerProgressBarEsportazione.Start()

        ' Brings the form back to the front after the modal message box closes.
        BringToFront()

        Exit Sub
        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' One-shot reset of the export progress bar: it sets Value to 0 and stops the timer, so it
    ''' runs once after each export started it.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' Agente and CodiceAgente are parallel lists: the same index picks a name in one and its code
    ''' in the other, so both must be filled in the same order.
    ''' </summary>
    Private Sub Agente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Agente.SelectedIndexChanged
        CodiceAgente.SelectedIndex = Agente.SelectedIndex

        ' The commission percentage is looked up by code and shown in parentheses: if
        ' TrovaPercentualeAgente returns 5, the label reads "(5 %)". With no code selected, the
        ' label is cleared instead.
        If CodiceAgente.Text <> "" Then
            PercentualeProvvigioneAgente.Text = "(" & TrovaPercentualeAgente(CodiceAgente.Text) & " %)"
        Else
            PercentualeProvvigioneAgente.Text = ""
        End If
        ' Every agent change refreshes the grid, including a change back to an empty selection.
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Clears the whole destination block and also Causale, then refreshes the grid once at the
    ''' end. The grid is not refreshed after each field.
    ''' </summary>
    Private Sub ResetDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDestinazione.Click
        CodiceDestinazione.Text = ""
        RagioneSocialeDestinazione.Text = ""
        IndirizzoDestinazione.Text = ""
        CapDestinazione.Text = ""
        ComuneDestinazione.Text = ""
        ProvinciaDestinazione.Text = ""
        StatoDestinazione.Text = ""
        TelefonoDestinazione.Text = ""
        ' Each cleared box raises its TextChanged while unfocused, so its placeholder label
        ' becomes visible again.
        Causale.Text = ""

        AggiornaGriglia()
    End Sub

    Private Sub CodiceDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceDestinazione.KeyUp

    End Sub

    Private Sub RagioneSocialeDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RagioneSocialeDestinazione.KeyUp

    End Sub

    Private Sub IndirizzoDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles IndirizzoDestinazione.KeyUp

    End Sub

    Private Sub CapDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CapDestinazione.KeyUp

    End Sub

    Private Sub ComuneDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComuneDestinazione.KeyUp

    End Sub

    Private Sub ProvinciaDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ProvinciaDestinazione.KeyUp

    End Sub

    Private Sub StatoDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles StatoDestinazione.KeyUp

    End Sub

    Private Sub TelefonoDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TelefonoDestinazione.KeyUp

    End Sub

    ''' <summary>
    ''' Same index mirroring as for the agent: Banca shows the name and CodiceBanca holds the
    ''' matching code at the same position.
    ''' </summary>
    Private Sub Banca_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Banca.SelectedIndexChanged
        CodiceBanca.SelectedIndex = Banca.SelectedIndex
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Clicking the placeholder hides it and moves focus into the box underneath. The same pattern
    ''' repeats for the other text filters below.
    ''' </summary>
    Private Sub LabelCodiceDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodiceDestinazione.Click
        LabelCodiceDestinazione.Visible = False
        CodiceDestinazione.Focus()

    End Sub

    ''' <summary>
    ''' The label is hidden on entry even when the box is empty, so the user types into a clear
    ''' field.
    ''' </summary>
    Private Sub CodiceDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceDestinazione.GotFocus
        LabelCodiceDestinazione.Visible = False
        ' Selecting existing text lets the next keystroke replace the whole value.
        If CodiceDestinazione.Text <> "" Then CodiceDestinazione.SelectAll()
    End Sub

    ''' <summary>
    ''' On leaving, the label comes back only if nothing was typed.
    ''' </summary>
    Private Sub CodiceDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceDestinazione.LostFocus
        If CodiceDestinazione.Text = "" Then
            LabelCodiceDestinazione.Visible = True
        Else
            LabelCodiceDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The Focused check keeps the label hidden while the user deletes all text during typing. It
    ''' shows the label again only when the box is emptied while unfocused, for example by
    ''' ResetDestinazione.
    ''' </summary>
    Private Sub CodiceDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceDestinazione.TextChanged
        If CodiceDestinazione.Text = "" And Not CodiceDestinazione.Focused Then
            LabelCodiceDestinazione.Visible = True
        Else
            LabelCodiceDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' LabelDestinazione is the placeholder for RagioneSocialeDestinazione; the label and box names
    ''' do not share the same stem here.
    ''' </summary>
    Private Sub LabelDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDestinazione.Click
        LabelDestinazione.Visible = False
        RagioneSocialeDestinazione.Focus()
    End Sub

    Private Sub RagioneSocialeDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.GotFocus
        LabelDestinazione.Visible = False
        If RagioneSocialeDestinazione.Text <> "" Then RagioneSocialeDestinazione.SelectAll()
    End Sub

    Private Sub RagioneSocialeDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.LostFocus
        If RagioneSocialeDestinazione.Text = "" Then
            LabelDestinazione.Visible = True
        Else
            LabelDestinazione.Visible = False
        End If
    End Sub

    Private Sub RagioneSocialeDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.TextChanged
        If RagioneSocialeDestinazione.Text = "" And Not RagioneSocialeDestinazione.Focused Then
            LabelDestinazione.Visible = True
        Else
            LabelDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder pattern for the destination address box.
    ''' </summary>
    Private Sub LabelIndirizzoDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelIndirizzoDestinazione.Click
        LabelIndirizzoDestinazione.Visible = False
        IndirizzoDestinazione.Focus()
    End Sub

    Private Sub IndirizzoDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndirizzoDestinazione.GotFocus
        LabelIndirizzoDestinazione.Visible = False
        If IndirizzoDestinazione.Text <> "" Then IndirizzoDestinazione.SelectAll()
    End Sub

    Private Sub IndirizzoDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndirizzoDestinazione.LostFocus
        If IndirizzoDestinazione.Text = "" Then
            LabelIndirizzoDestinazione.Visible = True
        Else
            LabelIndirizzoDestinazione.Visible = False
        End If
    End Sub

    Private Sub IndirizzoDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndirizzoDestinazione.TextChanged
        If IndirizzoDestinazione.Text = "" And Not IndirizzoDestinazione.Focused Then
            LabelIndirizzoDestinazione.Visible = True
        Else
            LabelIndirizzoDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder pattern for the destination postal code box, with LabelCapDestinazione over
    ''' CapDestinazione.
    ''' </summary>
    Private Sub LabelCapDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCapDestinazione.Click
        LabelCapDestinazione.Visible = False
        CapDestinazione.Focus()
    End Sub

    Private Sub CapDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CapDestinazione.GotFocus
        LabelCapDestinazione.Visible = False
        If CapDestinazione.Text <> "" Then CapDestinazione.SelectAll()
    End Sub

    Private Sub CapDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CapDestinazione.LostFocus
        If CapDestinazione.Text = "" Then
            LabelCapDestinazione.Visible = True
        Else
            LabelCapDestinazione.Visible = False
        End If
    End Sub

    Private Sub CapDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CapDestinazione.TextChanged
        If CapDestinazione.Text = "" And Not CapDestinazione.Focused Then
            LabelCapDestinazione.Visible = True
        Else
            LabelCapDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder pattern for the destination town box.
    ''' </summary>
    Private Sub LabelComuneDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelComuneDestinazione.Click
        LabelComuneDestinazione.Visible = False
        ComuneDestinazione.Focus()
    End Sub

    Private Sub ComuneDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComuneDestinazione.GotFocus
        LabelComuneDestinazione.Visible = False
        If ComuneDestinazione.Text <> "" Then ComuneDestinazione.SelectAll()
    End Sub

    Private Sub ComuneDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComuneDestinazione.LostFocus
        If ComuneDestinazione.Text = "" Then
            LabelComuneDestinazione.Visible = True
        Else
            LabelComuneDestinazione.Visible = False
        End If
    End Sub

    Private Sub ComuneDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComuneDestinazione.TextChanged
        If ComuneDestinazione.Text = "" And Not ComuneDestinazione.Focused Then
            LabelComuneDestinazione.Visible = True
        Else
            LabelComuneDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder pattern for the destination province box.
    ''' </summary>
    Private Sub LabelProvinciaDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProvinciaDestinazione.Click
        LabelProvinciaDestinazione.Visible = False
        ProvinciaDestinazione.Focus()
    End Sub

    Private Sub ProvinciaDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProvinciaDestinazione.GotFocus
        LabelProvinciaDestinazione.Visible = False
        If ProvinciaDestinazione.Text <> "" Then ProvinciaDestinazione.SelectAll()
    End Sub

    Private Sub ProvinciaDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProvinciaDestinazione.LostFocus
        If ProvinciaDestinazione.Text = "" Then
            LabelProvinciaDestinazione.Visible = True
        Else
            LabelProvinciaDestinazione.Visible = False
        End If
    End Sub

    Private Sub ProvinciaDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProvinciaDestinazione.TextChanged
        If ProvinciaDestinazione.Text = "" And Not ProvinciaDestinazione.Focused Then
            LabelProvinciaDestinazione.Visible = True
        Else
            LabelProvinciaDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder pattern for the destination country box.
    ''' </summary>
    Private Sub LabelStatoDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelStatoDestinazione.Click
        LabelStatoDestinazione.Visible = False
        StatoDestinazione.Focus()
    End Sub

    Private Sub StatoDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatoDestinazione.GotFocus
        LabelStatoDestinazione.Visible = False
        If StatoDestinazione.Text <> "" Then StatoDestinazione.SelectAll()
    End Sub

    Private Sub StatoDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatoDestinazione.LostFocus
        If StatoDestinazione.Text = "" Then
            LabelStatoDestinazione.Visible = True
        Else
            LabelStatoDestinazione.Visible = False
        End If
    End Sub

    Private Sub StatoDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatoDestinazione.TextChanged
        If StatoDestinazione.Text = "" And Not StatoDestinazione.Focused Then
            LabelStatoDestinazione.Visible = True
        Else
            LabelStatoDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder pattern for the destination phone box.
    ''' </summary>
    Private Sub LabelTelefonoDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTelefonoDestinazione.Click
        LabelTelefonoDestinazione.Visible = False
        TelefonoDestinazione.Focus()
    End Sub

    Private Sub TelefonoDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonoDestinazione.GotFocus
        LabelTelefonoDestinazione.Visible = False
        If TelefonoDestinazione.Text <> "" Then TelefonoDestinazione.SelectAll()
    End Sub

    Private Sub TelefonoDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonoDestinazione.LostFocus
        If TelefonoDestinazione.Text = "" Then
            LabelTelefonoDestinazione.Visible = True
        Else
            LabelTelefonoDestinazione.Visible = False
        End If
    End Sub

    Private Sub TelefonoDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonoDestinazione.TextChanged
        If TelefonoDestinazione.Text = "" And Not TelefonoDestinazione.Focused Then
            LabelTelefonoDestinazione.Visible = True
        Else
            LabelTelefonoDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder pattern for the Riferimento filter box.
    ''' </summary>
    Private Sub LabelRiferimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRiferimento.Click
        LabelRiferimento.Visible = False
        Riferimento.Focus()
    End Sub

    Private Sub Riferimento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Riferimento.GotFocus
        LabelRiferimento.Visible = False
        If Riferimento.Text <> "" Then Riferimento.SelectAll()
    End Sub

    Private Sub Riferimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Riferimento.LostFocus
        If Riferimento.Text = "" Then
            LabelRiferimento.Visible = True
        Else
            LabelRiferimento.Visible = False
        End If
    End Sub

    Private Sub Riferimento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Riferimento.TextChanged
        If Riferimento.Text = "" And Not Riferimento.Focused Then
            LabelRiferimento.Visible = True
        Else
            LabelRiferimento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder pattern for the reference number box.
    ''' </summary>
    Private Sub LabelNumeroRiferimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelNumeroRiferimento.Click
        LabelNumeroRiferimento.Visible = False
        NumeroRiferimento.Focus()
    End Sub

    Private Sub NumeroRiferimento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroRiferimento.GotFocus
        LabelNumeroRiferimento.Visible = False
        If NumeroRiferimento.Text <> "" Then NumeroRiferimento.SelectAll()
    End Sub

    Private Sub NumeroRiferimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroRiferimento.LostFocus
        If NumeroRiferimento.Text = "" Then
            LabelNumeroRiferimento.Visible = True
        Else
            LabelNumeroRiferimento.Visible = False
        End If
    End Sub

    Private Sub NumeroRiferimento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroRiferimento.TextChanged
        If NumeroRiferimento.Text = "" And Not NumeroRiferimento.Focused Then
            LabelNumeroRiferimento.Visible = True
        Else
            LabelNumeroRiferimento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' For date filters, clicking the label opens the calendar instead of focusing the box. It
    ''' passes the current text in and takes the picked date back through the shared
    ''' g_DataSelezionata.
    ''' </summary>
    Private Sub LabelDalRiferimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDalRiferimento.Click
        ' With Resume Next, a failing statement is skipped and the rest still runs. So focus still
        ' returns to the box even if the dialog or the refresh raises an error.
        On Error Resume Next

        ' Seeds the shared variable with the box's current text before the modal dialog reads or
        ' overwrites it.
        g_DataSelezionata = DalRiferimento.Text
        F_Calendario.ShowDialog()
        ' An empty result leaves the existing date untouched; any non-empty value replaces it as
        ' given.
        If g_DataSelezionata <> "" Then
            DalRiferimento.Text = g_DataSelezionata
        End If
        ' The grid is refreshed after the dialog whether or not a date was picked.
        AggiornaGriglia()
        ' Focusing the box raises GotFocus, which hides the placeholder and selects the new date.
        DalRiferimento.Focus()

        Exit Sub
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Focus hides the date placeholder; the calendar flow above relies on this.
    ''' </summary>
    Private Sub DalRiferimento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DalRiferimento.GotFocus
        LabelDalRiferimento.Visible = False
        If DalRiferimento.Text <> "" Then DalRiferimento.SelectAll()
    End Sub

    ''' <summary>
    ''' The label is decided from the raw text first. If the conversion below then empties the box,
    ''' TextChanged runs while the box is unfocused and shows the label again.
    ''' </summary>
    Private Sub DalRiferimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DalRiferimento.LostFocus
        If DalRiferimento.Text = "" Then
            LabelDalRiferimento.Visible = True
        Else
            LabelDalRiferimento.Visible = False
        End If

        ' Typed input is normalised through ConvertiInData. Whatever IsDateCris then rejects is
        ' cleared, so the box holds either a date it accepts or nothing. Unlike the calendar path,
        ' leaving the box does not refresh the grid.
        DalRiferimento.Text = ConvertiInData(DalRiferimento.Text)
        If IsDateCris(DalRiferimento.Text) = False Then
            DalRiferimento.Text = ""
        End If
    End Sub

    Private Sub DalRiferimento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DalRiferimento.TextChanged
        If DalRiferimento.Text = "" And Not DalRiferimento.Focused Then
            LabelDalRiferimento.Visible = True
        Else
            LabelDalRiferimento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same calendar flow as the start-date label, applied to the AlRiferimento end-date box.
    ''' </summary>
    Private Sub LabelAlRiferimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAlRiferimento.Click
        On Error Resume Next

        g_DataSelezionata = AlRiferimento.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            AlRiferimento.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        AlRiferimento.Focus()

        Exit Sub
        On Error GoTo 0
    End Sub

    Private Sub AlRiferimento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlRiferimento.GotFocus
        LabelAlRiferimento.Visible = False
        If AlRiferimento.Text <> "" Then AlRiferimento.SelectAll()
    End Sub

    ''' <summary>
    ''' Same normalise-then-validate rule as DalRiferimento: text that IsDateCris rejects is
    ''' replaced by an empty string.
    ''' </summary>
    Private Sub AlRiferimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlRiferimento.LostFocus
        If AlRiferimento.Text = "" Then
            LabelAlRiferimento.Visible = True
        Else
            LabelAlRiferimento.Visible = False
        End If

        AlRiferimento.Text = ConvertiInData(AlRiferimento.Text)
        If IsDateCris(AlRiferimento.Text) = False Then
            AlRiferimento.Text = ""
        End If


    End Sub

    Private Sub AlRiferimento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlRiferimento.TextChanged
        If AlRiferimento.Text = "" And Not AlRiferimento.Focused Then
            LabelAlRiferimento.Visible = True
        Else
            LabelAlRiferimento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' LabelCodice is the placeholder for CodiceAnagrafica; the label and box names differ.
    ''' </summary>
    Private Sub LabelCodice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        CodiceAnagrafica.Focus()
    End Sub

    Private Sub CodiceAnagrafica_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.GotFocus
        LabelCodice.Visible = False
        If CodiceAnagrafica.Text <> "" Then CodiceAnagrafica.SelectAll()
    End Sub

    Private Sub CodiceAnagrafica_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.LostFocus
        If CodiceAnagrafica.Text = "" Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    Private Sub CodiceAnagrafica_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.TextChanged
        If CodiceAnagrafica.Text = "" And Not CodiceAnagrafica.Focused Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder pattern for the customer company-name filter.
    ''' </summary>
    Private Sub LabelRagioneSociale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub

    Private Sub RagioneSociale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False
        If RagioneSociale.Text <> "" Then RagioneSociale.SelectAll()
    End Sub

    Private Sub RagioneSociale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.LostFocus
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    Private Sub RagioneSociale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.TextChanged
        If RagioneSociale.Text = "" And Not RagioneSociale.Focused Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder pattern for the VAT number filter.
    ''' </summary>
    Private Sub LabelPartitaIva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPartitaIva.Click
        LabelPartitaIva.Visible = False
        PartitaIva.Focus()
    End Sub

    Private Sub PartitaIva_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.GotFocus
        LabelPartitaIva.Visible = False
        If PartitaIva.Text <> "" Then PartitaIva.SelectAll()
    End Sub

    Private Sub PartitaIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.LostFocus
        If PartitaIva.Text = "" Then
            LabelPartitaIva.Visible = True
        Else
            LabelPartitaIva.Visible = False
        End If
    End Sub

    Private Sub PartitaIva_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.TextChanged
        If PartitaIva.Text = "" And Not PartitaIva.Focused Then
            LabelPartitaIva.Visible = True
        Else
            LabelPartitaIva.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder pattern for the tax code filter.
    ''' </summary>
    Private Sub LabelCodiceFiscale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodiceFiscale.Click
        LabelCodiceFiscale.Visible = False
        CodiceFiscale.Focus()
    End Sub

    Private Sub CodiceFiscale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceFiscale.GotFocus
        LabelCodiceFiscale.Visible = False
        If CodiceFiscale.Text <> "" Then CodiceFiscale.SelectAll()
    End Sub

    Private Sub CodiceFiscale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceFiscale.LostFocus
        If CodiceFiscale.Text = "" Then
            LabelCodiceFiscale.Visible = True
        Else
            LabelCodiceFiscale.Visible = False
        End If
    End Sub

    Private Sub CodiceFiscale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceFiscale.TextChanged
        If CodiceFiscale.Text = "" And Not CodiceFiscale.Focused Then
            LabelCodiceFiscale.Visible = True
        Else
            LabelCodiceFiscale.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder pattern for the document number filter.
    ''' </summary>
    Private Sub LabelNumeroDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelNumeroDocumento.Click
        LabelNumeroDocumento.Visible = False
        NumeroDocumento.Focus()
    End Sub

    Private Sub NumeroDocumento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroDocumento.GotFocus
        LabelNumeroDocumento.Visible = False
        If NumeroDocumento.Text <> "" Then NumeroDocumento.SelectAll()
    End Sub

    Private Sub NumeroDocumento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroDocumento.LostFocus
        If NumeroDocumento.Text = "" Then
            LabelNumeroDocumento.Visible = True
        Else
            LabelNumeroDocumento.Visible = False
        End If
    End Sub

    Private Sub NumeroDocumento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroDocumento.TextChanged
        If NumeroDocumento.Text = "" And Not NumeroDocumento.Focused Then
            LabelNumeroDocumento.Visible = True
        Else
            LabelNumeroDocumento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' LabelDalDocumento opens the calendar for the Dal box, following the same rules as the
    ''' reference-date labels: an empty pick keeps the old text and the grid is refreshed anyway.
    ''' </summary>
    Private Sub LabelDalDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDalDocumento.Click
        On Error Resume Next


        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        Dal.Focus()

        Exit Sub
        On Error GoTo 0
    End Sub

    Private Sub Dal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.GotFocus
        LabelDalDocumento.Visible = False
        If Dal.Text <> "" Then Dal.SelectAll()
    End Sub

    ''' <summary>
    ''' The label is shown or hidden from the text as typed, before conversion. A rejected date is
    ''' then cleared, and TextChanged re-shows the label.
    ''' </summary>
    Private Sub Dal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.LostFocus
        If Dal.Text = "" Then
            LabelDalDocumento.Visible = True
        Else
            LabelDalDocumento.Visible = False
        End If

        ' ConvertiInData runs on every exit, including an empty box. The IsDateCris check then
        ' leaves the box empty if the result is not a date it accepts.
        Dal.Text = ConvertiInData(Dal.Text)
        If IsDateCris(Dal.Text) = False Then
            Dal.Text = ""
        End If

    End Sub

    Private Sub Dal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.TextChanged
        If Dal.Text = "" And Not Dal.Focused Then
            LabelDalDocumento.Visible = True
        Else
            LabelDalDocumento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' End-date counterpart of LabelDalDocumento, writing the picked value into Al.
    ''' </summary>
    Private Sub LabelAlDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAlDocumento.Click
        On Error Resume Next

        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        Al.Focus()

        Exit Sub
        On Error GoTo 0
    End Sub

    Private Sub Al_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.GotFocus
        LabelAlDocumento.Visible = False
        If Al.Text <> "" Then Al.SelectAll()
    End Sub

    Private Sub Al_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.LostFocus
        If Al.Text = "" Then
            LabelAlDocumento.Visible = True
        Else
            LabelAlDocumento.Visible = False
        End If

        ' Same conversion and clearing rule as Dal, so the two document-date bounds are normalised
        ' the same way.
        Al.Text = ConvertiInData(Al.Text)
        If IsDateCris(Al.Text) = False Then
            Al.Text = ""
        End If
    End Sub

    Private Sub Al_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Not Al.Focused Then
            LabelAlDocumento.Visible = True
        Else
            LabelAlDocumento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder pattern for the article code filter.
    ''' </summary>
    Private Sub LabelCodiceArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodiceArticolo.Click
        LabelCodiceArticolo.Visible = False
        CodiceArticolo.Focus()
    End Sub

    Private Sub CodiceArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceArticolo.GotFocus
        LabelCodiceArticolo.Visible = False
        If CodiceArticolo.Text <> "" Then CodiceArticolo.SelectAll()
    End Sub

    Private Sub CodiceArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceArticolo.KeyUp

    End Sub

    Private Sub CodiceArticolo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceArticolo.LostFocus
        If CodiceArticolo.Text = "" Then
            LabelCodiceArticolo.Visible = True
        Else
            LabelCodiceArticolo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Here too the label returns only when the box is both empty and unfocused, as for the other
    ''' filters.
    ''' </summary>
    Private Sub CodiceArticolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceArticolo.TextChanged
        If CodiceArticolo.Text = "" And Not CodiceArticolo.Focused Then
            LabelCodiceArticolo.Visible = True
        Else
            LabelCodiceArticolo.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Placeholder pattern for the article description filter.
    ''' </summary>
    Private Sub LabelDescrizioneArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDescrizioneArticolo.Click
        LabelDescrizioneArticolo.Visible = False
        DescrizioneArticolo.Focus()
    End Sub

    ''' <summary>
    ''' Entering the description box hides its label and selects any existing text for replacement.
    ''' </summary>
    Private Sub DescrizioneArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneArticolo.GotFocus
        LabelDescrizioneArticolo.Visible = False
        If DescrizioneArticolo.Text <> "" Then DescrizioneArticolo.SelectAll()
    End Sub

    Private Sub DescrizioneArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DescrizioneArticolo.KeyUp

    End Sub

End Class
