' Exports and prints the warehouse form's article grid, and links a customer record to the grid's
' price list and discount. The TXT export writes each grid row as semicolon-separated display
' values. The price-list print empties TabellaStampa on the shared database connection and refills
' it from grid rows before the preview form opens. Customer lookup goes through a search dialog
' that reports its choice in global variables, then fills the customer fields from an in-memory
' table and pushes that customer's list and discount into the grid. A shared progress bar tracks
' both loops, and a timer clears it after an export.
Imports System.Data.OleDb
Imports System.Data
Imports System.IO

Partial Public Class F_Magazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes grid columns 0 to 12 of every row to a text file the user picks, one line per row
    ''' with a trailing separator, so values a, b … m become "a;b;…;m;". Cancelling the dialog
    ''' leaves before the bar, the cursor or any file is touched.
    ''' </summary>
    Public Sub EsportaArticoliFileTXT()

        SaveFileDialog1.Filter = "File TXT|*.txt"
        ' The suggested file name follows the warehouse filter: any CodiceMagazzino value other
        ' than "Tutti" puts Magazzino's text in the name, and "Tutti" gives a fixed name.
        If CodiceMagazzino.Text <> "Tutti" Then
            SaveFileDialog1.FileName = "BelneNix_" + Magazzino.Text
        Else
            SaveFileDialog1.FileName = "BelneNix_Magazzino"
        End If
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim PercorsoFileSalvataggio As String
        Dim j As Integer

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PercorsoFileSalvataggio = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' The maximum equals the row count, so one step per row fills the bar exactly; with an
        ' empty grid the maximum is 0, the loop does not run and an empty file is still created.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' The writer below opens in append mode (True), so an existing file is removed first;
        ' otherwise a second export to the same path would add its rows after the old ones.
        If System.IO.File.Exists(PercorsoFileSalvataggio) = True Then
            System.IO.File.Delete(PercorsoFileSalvataggio)
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim ArticoliTxt As StreamWriter
        ArticoliTxt = New StreamWriter(PercorsoFileSalvataggio, True)

        For j = 0 To Griglia.RowCount - 1

            ' FormattedValue gives each cell's text as the grid shows it, so numbers and dates
            ' keep their on-screen format. Values are written without quoting.
            ArticoliTxt.WriteLine(Griglia.Rows(j).Cells(0).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(1).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(2).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(3).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(4).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(5).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(6).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(7).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(8).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(9).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(10).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(11).FormattedValue & ";" & _
                                  Griglia.Rows(j).Cells(12).FormattedValue & ";")

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next j

        ' Closing flushes the buffered lines; the file is complete only after this call.
        ArticoliTxt.Close()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        ' The timer starts only after the message box is dismissed, so the full bar stays visible
        ' until the user confirms; its Tick handler then resets it.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Fires once per export: it empties the bar and stops the timer so it stays idle until the
    ''' next export starts it again.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False

    End Sub

    ''' <summary>
    ''' Fills TabellaStampa with one row per grid article for the price-list report. It expects
    ''' ConnessioneDBL to be open already; StampaListinoPrezzi_Click opens it before this call and
    ''' closes it afterwards.
    ''' </summary>
    Public Sub PreparaStampaListino()

        Dim CmdLista As New System.Data.OleDb.OleDbCommand
        Dim CmdLista2 As New System.Data.OleDb.OleDbCommand
        Dim i As Integer
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' The table is emptied first so the report holds only this run's rows, not those left by
        ' an earlier print.
        g_Comando = "DELETE from TabellaStampa "

        CmdLista.CommandText = g_Comando
        CmdLista.Connection = ConnessioneDBL
        CmdLista.ExecuteNonQuery()
        CmdLista.Dispose()

        If Griglia.Rows.Count > 0 Then

            For i = 0 To Griglia.RowCount - 1
                ' Only rows whose column 15 gives 0 through Val are printed; Val also returns 0
                ' for empty or non-numeric text, so "3" is skipped while "" is included.
                If Val(Griglia.Rows(i).Cells(15).FormattedValue) = 0 Then


                    g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Descrizione4,  Descrizione5) "
                    g_Comando = g_Comando & "VALUES ("
                    ' Descrizione1 joins columns 1 and 2 with " - ", so "A01" and "Bolt" give "A01
                    ' - Bolt"; Descrizione2 to 4 take columns 3 to 5 and Descrizione5 takes column
                    ' 9.
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Rows(i).Cells(1).FormattedValue) & " - " & ConvertiInStringa(Griglia.Rows(i).Cells(2).FormattedValue) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Rows(i).Cells(3).FormattedValue) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Rows(i).Cells(4).FormattedValue) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Rows(i).Cells(5).FormattedValue) & "', "

                    g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Rows(i).Cells(9).FormattedValue) & "' "

                    g_Comando = g_Comando & ")"

                    CmdLista.CommandText = g_Comando
                    CmdLista.Connection = ConnessioneDBL
                    CmdLista.ExecuteNonQuery()
                    CmdLista.Dispose()

                End If

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ' DoEvents lets the form repaint the bar between inserts, and it also handles any
                ' other queued input while the loop runs.
                Application.DoEvents()

            Next i

        End If
        Exit Sub

    End Sub

    Private Sub CercaAnagrafica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CercaAnagrafica.Click

        ' The globals are reset so a result from an earlier search cannot pass for a new pick;
        ' g_IndiceRicercato still being 0 after the dialog means nothing was chosen.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""
        ' Disposing the default instance makes the next reference create a fresh form, so the
        ' dialog opens in its initial state instead of showing the last search.
        F_CercaInGriglia.Dispose()

        'dichiarazioni obbligatorie
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = RagioneSociale.Text

        F_CercaInGriglia.ShowDialog()

        ' The search text is cleared once the dialog returns, so a search opened from elsewhere
        ' does not inherit it.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        If g_IndiceRicercato <> 0 Then

            PulisciCampiRagioneSociale()
            IndiceAnagrafica.Text = g_IndiceRicercato
            CaricaDatiAnagrafica("Indice")

            ' Looks the customer up again by the code that CaricaDatiAnagrafica has just filled
            ' in; if the index matched nothing, the code is still empty after the clear above.
            Dim RigheSelezionate() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")

            If RigheSelezionate.Count > 0 Then

                Dim Riga As DataRow
                Dim ElencoListini As String = ""
                Dim DescrizioneSconto As String = ""
                Dim Sconto1 As Double = 0

                ' Only the first matching row is used. An empty Listino clears the customer and
                ' re-enables the combo so a list can be chosen by hand, while a filled one locks
                ' the combo to that list.
                For Each Riga In RigheSelezionate

                    If Riga("Listino").ToString <> "" Then

                        ElencoListini = Riga("Listino").ToString
                        DescrizioneSconto = Riga("ScontoTEXT").ToString
                        Sconto1 = Riga("Sconto1")

                        ComboPrezzo.Text = ElencoListini
                        ComboPrezzo.Enabled = False

                    Else
                        MsgBox("Attenzione, l'anagrafica selezionata non ha associato un listino!", MsgBoxStyle.Exclamation)
                        PulisciCampiRagioneSociale()
                        ComboPrezzo.Enabled = True

                    End If

                    'devi aggiornare il campo sconto se qualcuno l'ha compilato
                    AggiornaGrigliaArticoli()

                    Exit For

                Next

                Dim j As Integer

                ' After the refresh, every row with text in column 4 gets the discount description
                ' in column 5 and the value in column 6. When Listino was empty these stay "" and
                ' 0, and those are written too.
                For j = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(j).Cells(4).FormattedValue <> "" Then

                        Griglia.Rows(j).Cells(5).Value = DescrizioneSconto
                        Griglia.Rows(j).Cells(6).Value = Sconto1

                    End If
                Next j
            End If

        End If

    End Sub

    'attenzione questa sub è duplicata in varie form e moduli, non modificarla senza prendere in considerazione ogni form e modulo 
    Public Sub CaricaDatiAnagrafica(CaricaDa As String)

        ' Fills the five customer fields from the first TabellaAnagrafiche row that matches the
        ' key named by CaricaDa; an unknown key or no match leaves the fields unchanged.
        Select Case CaricaDa
            Case "Indice"
                ' Val turns the index text into a number, so an empty field filters on "Indice =
                ' 0".
                Dim RigheSelezionate() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")

                If RigheSelezionate.Count > 0 Then

                    Dim Riga As DataRow

                    For Each Riga In RigheSelezionate
                        IndiceAnagrafica.Text = Riga("Indice")
                        CodiceAnagrafica.Text = Riga("Codice").ToString
                        RagioneSociale.Text = Riga("RagioneSociale").ToString
                        PartitaIva.Text = Riga("PartitaIva").ToString
                        CodiceFiscale.Text = Riga("CodiceFiscale").ToString
                        Exit For
                    Next
                End If

            Case "Codice"
                Dim RigheSelezionate() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")

                If RigheSelezionate.Count > 0 Then

                    Dim Riga As DataRow

                    For Each Riga In RigheSelezionate
                        IndiceAnagrafica.Text = Riga("Indice")
                        CodiceAnagrafica.Text = Riga("Codice").ToString
                        RagioneSociale.Text = Riga("RagioneSociale").ToString
                        PartitaIva.Text = Riga("PartitaIva").ToString
                        CodiceFiscale.Text = Riga("CodiceFiscale").ToString
                        Exit For
                    Next
                End If

            Case "PartitaIva"
                ' Matches a VAT number stored either as typed or with an "IT" prefix: typing
                ' 01234567890 also finds IT01234567890, and the field is then replaced with the
                ' stored form, prefix included.
                Dim RigheSelezionate() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "' or PartitaIva = 'IT" & ConvertiInStringa(PartitaIva.Text) & "'")

                If RigheSelezionate.Count > 0 Then

                    Dim Riga As DataRow

                    For Each Riga In RigheSelezionate
                        IndiceAnagrafica.Text = Riga("Indice")
                        CodiceAnagrafica.Text = Riga("Codice").ToString
                        RagioneSociale.Text = Riga("RagioneSociale").ToString
                        PartitaIva.Text = Riga("PartitaIva").ToString
                        CodiceFiscale.Text = Riga("CodiceFiscale").ToString
                        Exit For
                    Next
                End If

            Case "CodiceFiscale"
                Dim RigheSelezionate() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "'")

                If RigheSelezionate.Count > 0 Then

                    Dim Riga As DataRow

                    For Each Riga In RigheSelezionate
                        IndiceAnagrafica.Text = Riga("Indice")
                        CodiceAnagrafica.Text = Riga("Codice").ToString
                        RagioneSociale.Text = Riga("RagioneSociale").ToString
                        PartitaIva.Text = Riga("PartitaIva").ToString
                        CodiceFiscale.Text = Riga("CodiceFiscale").ToString
                        Exit For
                    Next
                End If

        End Select

    End Sub

    ''' <summary>
    ''' After this clear, the TextChanged handlers of the code and name fields bring back their
    ''' placeholder labels and white backgrounds.
    ''' </summary>
    Public Sub PulisciCampiRagioneSociale()

        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        PartitaIva.Text = ""
        CodiceFiscale.Text = ""

    End Sub

    Private Sub CodiceAnagrafica_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.TextChanged
        ' An empty field shows its placeholder label on white; any text hides the label and
        ' applies the mandatory-field colour.
        If CodiceAnagrafica.Text = "" Then
            LabelCodiceAnagrafica.Visible = True
            CodiceAnagrafica.BackColor = Color.White
        Else
            LabelCodiceAnagrafica.Visible = False
            CodiceAnagrafica.BackColor = g_ColoreCampiObbligatori
        End If
    End Sub

    Private Sub RagioneSociale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.TextChanged
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
            RagioneSociale.BackColor = Color.White
        Else
            LabelRagioneSociale.Visible = False
            RagioneSociale.BackColor = g_ColoreCampiObbligatori
        End If
    End Sub

    ''' <summary>
    ''' Detaches the customer: restores the price list saved under "F_Magazzino_Combo5", falls back
    ''' to "Vendita 1" when none is saved, and unlocks the combo.
    ''' </summary>
    Private Sub ResetRagioneSociale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetRagioneSociale.Click
        PulisciCampiRagioneSociale()

        ComboPrezzo.Text = LeggiVarString("F_Magazzino_Combo5")
        If ComboPrezzo.Text = "" Then ComboPrezzo.Text = "Vendita 1"
        ComboPrezzo.Enabled = True

        'devi aggiornare il campo sconto se qualcuno l'ha compilato
        AggiornaGrigliaArticoli()

    End Sub

    Private Sub StampaListinoPrezzi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StampaListinoPrezzi.Click
        ' The connection stays open only while PreparaStampaListino runs its commands, and
        ' g_ReportStampa tells the preview form which report to show.
        ConnessioneDBL.Open()

        'dichiarazioni obbligatorie
        g_ReportStampa = "StampaListinoPrezzi"

        'devi prepararti i dati da stampare
        Me.Cursor = Cursors.WaitCursor

        PreparaStampaListino()

        F_AnteprimaDiStampa.Show()

        Me.Cursor = Cursors.Default

        ConnessioneDBL.Close()

        TimerStampa.Start()

    End Sub

    Private Sub InExcelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InExcelToolStripMenuItem.Click
        EsportaArticoliFileExcel()
    End Sub

    Private Sub InTXTToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InTXTToolStripMenuItem.Click
        EsportaArticoliFileTXT()
    End Sub

    ''' <summary>
    ''' Other licence types open the destination-warehouse dialog, and the grid is reloaded
    ''' afterwards to reflect anything changed there.
    ''' </summary>
    Private Sub ModificaUbicazioneArticoliVisualizzatiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificaUbicazioneArticoliVisualizzatiToolStripMenuItem.Click

        ' Moving items is blocked for the "SollerixRead" licence.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
        Else
            F_ScegliMagazziniDestinazione.ShowDialog()
            AggiornaGrigliaArticoli()
        End If


    End Sub

End Class
