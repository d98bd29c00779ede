' Handles the filter controls of the warehouse article form and its bulk edits on the articles
' listed in Griglia. Each filter handler saves its option through ScriviVarInteger or
' ScriviVarString and then calls AggiornaGrigliaArticoli, so the grid is rebuilt with the new
' criteria. Every bulk edit takes the same path: licence check, confirmation, form disabled and
' Semaforo set to red, one batch of UPDATE statements built from the grid rows and run on
' ConnessioneDB, then the form is re-enabled, the article datasets are reloaded and the grid is
' refreshed. Because the edits walk the rows currently shown, the active filters decide which
' articles are changed. The context menu handlers pass fixed strings that pick the value each edit
' writes.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Text
Imports System.Drawing

Imports System.Windows.Forms.DataGridView
Imports vb = Microsoft.VisualBasic
Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniGenerali
Imports BelneNix.FunzioniGestioneDB


Imports Jalrenor
Imports System.Math

Partial Public Class F_Magazzino
    Inherits System.Windows.Forms.Form

#Region " PARAMETRI RICERCA IN SENSO GENERICO "

    ''' <summary>
    ''' The three search options act as one group, so all three states are saved, not just the
    ''' clicked one, and the other two options that were switched off are recorded too.
    ''' </summary>
    Private Sub CercaInQualunqueParte_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CercaInQualunqueParte.MouseUp

        ScriviVarInteger("F_Magazzino_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        ScriviVarInteger("F_Magazzino_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        ScriviVarInteger("F_Magazzino_CercaEsatta", ConvertiTrueFalse(CercaEsatta.Checked))

        AggiornaGrigliaArticoli()

    End Sub

    ''' <summary>
    ''' Same save as the handler above in a different order; the refresh afterwards uses the option
    ''' that is now checked.
    ''' </summary>
    Private Sub CercaEsatta_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CercaEsatta.MouseUp

        ScriviVarInteger("F_Magazzino_CercaEsatta", ConvertiTrueFalse(CercaEsatta.Checked))
        ScriviVarInteger("F_Magazzino_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        ScriviVarInteger("F_Magazzino_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))

        AggiornaGrigliaArticoli()

    End Sub

#End Region

#Region " PARAMETRI SELEZIONE ARTICOLI IN ARCHIVIO "

    ''' <summary>
    ''' Active, inactive and all form one group of three, so every state is written before the grid
    ''' is rebuilt.
    ''' </summary>
    Private Sub SoloAttivi_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SoloAttivi.MouseUp

        ScriviVarInteger("F_Magazzino_SoloAttivi", ConvertiTrueFalse(SoloAttivi.Checked))
        ScriviVarInteger("F_Magazzino_Tutti", ConvertiTrueFalse(Tutti.Checked))
        ScriviVarInteger("F_Magazzino_SoloNonAttivi", ConvertiTrueFalse(SoloNonAttivi.Checked))

        AggiornaGrigliaArticoli()

    End Sub

    Private Sub SoloNonAttivi_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SoloNonAttivi.MouseUp

        ScriviVarInteger("F_Magazzino_SoloNonAttivi", ConvertiTrueFalse(SoloNonAttivi.Checked))
        ScriviVarInteger("F_Magazzino_Tutti", ConvertiTrueFalse(Tutti.Checked))
        ScriviVarInteger("F_Magazzino_SoloAttivi", ConvertiTrueFalse(SoloAttivi.Checked))

        AggiornaGrigliaArticoli()

    End Sub

    Private Sub Tutti_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Tutti.MouseUp

        ScriviVarInteger("F_Magazzino_Tutti", ConvertiTrueFalse(Tutti.Checked))
        ScriviVarInteger("F_Magazzino_SoloAttivi", ConvertiTrueFalse(SoloAttivi.Checked))
        ScriviVarInteger("F_Magazzino_SoloNonAttivi", ConvertiTrueFalse(SoloNonAttivi.Checked))

        AggiornaGrigliaArticoli()

    End Sub

    ''' <summary>
    ''' CheckState is an enum, so GetHashCode returns its integer value: 0 when unchecked, 1 when
    ''' checked, 2 when indeterminate. A three-state box therefore stores all three values, not only
    ''' a yes/no.
    ''' </summary>
    Private Sub NascondiPrezziZero_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NascondiPrezziZero.MouseUp

        ScriviVarInteger("F_Magazzino_NascondiPrezziZero", NascondiPrezziZero.CheckState.GetHashCode())

        AggiornaGrigliaArticoli()

    End Sub

    Private Sub NascondiPrezziDiversiDaZero_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NascondiPrezziDiversiDaZero.MouseUp

        ScriviVarInteger("F_Magazzino_NascondiPrezziDiversiDaZero", NascondiPrezziDiversiDaZero.CheckState.GetHashCode())

        AggiornaGrigliaArticoli()

    End Sub

    ''' <summary>
    ''' Swaps a typed '.' (code 46) for ',' so the price can be entered with either key and still
    ''' uses a comma as the decimal separator.
    ''' </summary>
    Private Sub PrezzoA_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PrezzoA.KeyPress

        Dim AsciC As Short
        AsciC = Asc(e.KeyChar)
        If AsciC = 46 Then e.KeyChar = ","

    End Sub

    Private Sub PrezzoDa_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PrezzoDa.KeyPress

        Dim AsciC As Short
        AsciC = Asc(e.KeyChar)
        If AsciC = 46 Then e.KeyChar = ","

    End Sub

    ''' <summary>
    ''' The grid is rebuilt on every key release, so each digit typed into the price bound starts a
    ''' new filter pass.
    ''' </summary>
    Private Sub PrezzoA_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles PrezzoA.KeyUp

        AggiornaGrigliaArticoli()

    End Sub

    Private Sub PrezzoDa_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles PrezzoDa.KeyUp

        AggiornaGrigliaArticoli()

    End Sub

#End Region

#Region " PARAMETRI SELEZIONE ARTICOLI DISPONIBILI NEL MAGAZZINO "

    ''' <summary>
    ''' This group chooses between all items, plain articles only and composite articles only; all
    ''' three states are saved for the same reason as the other groups.
    ''' </summary>
    Private Sub Tutti2_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Tutti2.MouseUp

        ScriviVarInteger("F_Magazzino_Tutti2", ConvertiTrueFalse(Tutti2.Checked))
        ScriviVarInteger("F_Magazzino_SoloArticoli", ConvertiTrueFalse(SoloArticoli.Checked))
        ScriviVarInteger("F_Magazzino_SoloArticoliComposti", ConvertiTrueFalse(SoloArticoliComposti.Checked))

        AggiornaGrigliaArticoli()

    End Sub

    Private Sub SoloArticoli_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SoloArticoli.MouseUp

        ScriviVarInteger("F_Magazzino_SoloArticoli", ConvertiTrueFalse(SoloArticoli.Checked))
        ScriviVarInteger("F_Magazzino_Tutti2", ConvertiTrueFalse(Tutti2.Checked))
        ScriviVarInteger("F_Magazzino_SoloArticoliComposti", ConvertiTrueFalse(SoloArticoliComposti.Checked))

        AggiornaGrigliaArticoli()

    End Sub

    Private Sub SoloArticoliComposti_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SoloArticoliComposti.MouseUp

        ScriviVarInteger("F_Magazzino_SoloArticoliComposti", ConvertiTrueFalse(SoloArticoliComposti.Checked))
        ScriviVarInteger("F_Magazzino_SoloArticoli", ConvertiTrueFalse(SoloArticoli.Checked))
        ScriviVarInteger("F_Magazzino_Tutti2", ConvertiTrueFalse(Tutti2.Checked))

        AggiornaGrigliaArticoli()

    End Sub

#End Region

#Region " AREA ARTICOLI VISUALIZZATI "

    ''' <summary>
    ''' The text can only be cleared. Back or Delete empties it and rebuilds the grid, but only
    ''' while TroppiArticoli is false. Every other key is marked handled, so a value can only be
    ''' chosen from the list.
    ''' </summary>
    Private Sub MaxArticoliVisualizzati_KeyDown(sender As Object, e As KeyEventArgs) Handles MaxArticoliVisualizzati.KeyDown

        If (e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete) And Not TroppiArticoli Then 'cancella il testo e effettua il tasto BackSpace
            MaxArticoliVisualizzati.Text = ""
            AggiornaGrigliaArticoli()
        Else
            e.Handled = True                                               'lascia passare solo la backspace
        End If

    End Sub

    ''' <summary>
    ''' Together with KeyDown this makes the box read-only for typing; the value comes from the list
    ''' or is cleared.
    ''' </summary>
    Private Sub MaxArticoliVisualizzati_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MaxArticoliVisualizzati.KeyPress

        e.Handled = True                                               'impedisce la digitazione

    End Sub

    ''' <summary>
    ''' The limit is saved as text when focus leaves, so an empty value from a clear is stored as
    ''' well.
    ''' </summary>
    Private Sub MaxArticoliVisualizzati_LostFocus(sender As Object, e As EventArgs) Handles MaxArticoliVisualizzati.LostFocus
        ScriviVarString("F_Magazzino_MaxArticoliVisualizzati", MaxArticoliVisualizzati.Text)
    End Sub

    ''' <summary>
    ''' LoadEffettuato keeps the grid from being rebuilt while the list is still being filled or
    ''' preselected during form load.
    ''' </summary>
    Private Sub MaxArticoliVisualizzati_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MaxArticoliVisualizzati.SelectedIndexChanged

        If LoadEffettuato Then
            AggiornaGrigliaArticoli()
        End If

    End Sub

#End Region

#Region " MODIFICHE MASSIVE "

    ''' <summary>
    ''' Any argument other than "Blocca" enables the form, so "Sblocca" is not the only string that
    ''' unlocks it.
    ''' </summary>
    Public Sub BloccaSbloccaFormPerCalcoloListini(ByVal CosaFare As String)

        If CosaFare = "Blocca" Then
            Me.Enabled = False
        Else
            Me.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Sets ArticoloAttivo to 1 when StatoTMP is "Attivo" and to 0 for any other string, on every
    ''' row now in the grid. The article key comes from the first grid column.
    ''' </summary>
    Public Sub ModificaStatoArticoliVisualizzati(ByVal StatoTMP As String)

        Dim CMD As New MySqlCommand

        ' A "SollerixRead" licence only gets a message and nothing is written.
        If g_TipoLicenza = "SollerixRead" Then

            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)

        Else

            ' Only Yes continues; No and Cancel both leave without changes. DefaultButton3 makes
            ' Cancel the default button, so pressing Enter does nothing.
            If MsgBox("Attenzione, questa operazione modificherà lo stato degli articoli visualizzati, continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3) <> MsgBoxResult.Yes Then Exit Sub

            Griglia.ClearSelection()

            ' The bar counts rows while the SQL text is being built; the database work itself is
            ' one call after the loop.
            ProgressBarMenu.Maximum = Griglia.RowCount
            ProgressBarMenu.Value = 0
            Me.Cursor = Cursors.WaitCursor

            BloccaSbloccaFormPerCalcoloListini("Blocca")

            Semaforo("Rosso")

            Dim SqlUpdate As String = ""

            ' One UPDATE per row, each ending in "; ", is appended to a single string. Val turns
            ' the formatted cell text into a number; text that does not start with a number gives
            ' 0. Example: rows with keys 12 and 40 give "UPDATE TabellaArticoli SET ArticoloAttivo
            ' = 1 WHERE indice = 12; UPDATE ... WHERE indice = 40; ".
            For I As Integer = 0 To Griglia.RowCount - 1
                If StatoTMP = "Attivo" Then
                    SqlUpdate = SqlUpdate & "UPDATE TabellaArticoli SET "
                    SqlUpdate = SqlUpdate & "ArticoloAttivo = 1 "
                    SqlUpdate = SqlUpdate & "WHERE indice = " & Val(Griglia.Rows(I).Cells(0).FormattedValue) & "; "
                Else
                    SqlUpdate = SqlUpdate & "UPDATE TabellaArticoli SET "
                    SqlUpdate = SqlUpdate & "ArticoloAttivo = 0 "
                    SqlUpdate = SqlUpdate & "WHERE indice = " & Val(Griglia.Rows(I).Cells(0).FormattedValue) & "; "
                End If


                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()
            Next

            ' With an empty grid the loop adds nothing and no command is sent, but the reloads and
            ' the closing message below still run.
            If SqlUpdate <> "" Then
                CMD.CommandText = SqlUpdate
                CMD.Connection = ConnessioneDB
                ' All the statements go to the server in one ExecuteNonQuery call on the shared
                ' connection.
                CMD.ExecuteNonQuery()
                CMD.Dispose()
            End If

            Semaforo("Verde")

            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica stato articoli di magazzino", False)

            ' The form is unlocked before the reload, and the two datasets are reloaded before the
            ' grid is rebuilt, so the grid reads the values just written.
            BloccaSbloccaFormPerCalcoloListini("Sblocca")

            CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
            CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

            ' Records that the articles have changed, after the data has been written and
            ' reloaded.
            StringaScriviValoreAggiornamentoDB("Articoli", True)

            Call AggiornaGrigliaArticoli()

            ProgressBarMenu.Value = 0
            Me.Cursor = Cursors.Default

            F_MsgBox.Show()
        End If

    End Sub

    ''' <summary>
    ''' Writes NonMovimentaMagazzino: 0 when StatoTMP is "Movimenta", 1 for any other string. The
    ''' flag is the inverse of the menu wording.
    ''' </summary>
    Public Sub ModificaMovimentazioneGiacenzeArticoliVisualizzati(ByVal StatoTMP As String)

        Dim CMD As New MySqlCommand

        If g_TipoLicenza = "SollerixRead" Then

            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)

        Else

            If MsgBox("Attenzione, procedere con la modifica?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3) <> MsgBoxResult.Yes Then Exit Sub

            Griglia.ClearSelection()

            ProgressBarMenu.Maximum = Griglia.RowCount
            ProgressBarMenu.Value = 0
            Me.Cursor = Cursors.WaitCursor

            BloccaSbloccaFormPerCalcoloListini("Blocca")

            Semaforo("Rosso")

            Dim SqlUpdate As String = ""

            ' Each row adds its own UPDATE, keyed on the value in the first grid column, to the
            ' same batch string.
            For I As Integer = 0 To Griglia.RowCount - 1

                If StatoTMP = "Movimenta" Then
                    SqlUpdate = SqlUpdate & "UPDATE TabellaArticoli SET "
                    SqlUpdate = SqlUpdate & "NonMovimentaMagazzino = 0 "
                    SqlUpdate = SqlUpdate & "WHERE indice = " & Val(Griglia.Rows(I).Cells(0).FormattedValue) & "; "
                Else
                    SqlUpdate = SqlUpdate & "UPDATE TabellaArticoli SET "
                    SqlUpdate = SqlUpdate & "NonMovimentaMagazzino = 1 "
                    SqlUpdate = SqlUpdate & "WHERE indice = " & Val(Griglia.Rows(I).Cells(0).FormattedValue) & "; "
                End If

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()
            Next

            If SqlUpdate <> "" Then
                CMD.CommandText = SqlUpdate
                CMD.Connection = ConnessioneDB
                CMD.ExecuteNonQuery()
                CMD.Dispose()
            End If

            Semaforo("Verde")

            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica stato articoli di magazzino (Check: ... non movimentare le giacenze...)", False)

            BloccaSbloccaFormPerCalcoloListini("Sblocca")

            ' TabellaArticoliCheNonMovimentano is reloaded as well, since this edit changes which
            ' articles belong in it.
            CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
            CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

            StringaScriviValoreAggiornamentoDB("Articoli", True)

            Call AggiornaGrigliaArticoli()

            ProgressBarMenu.Value = 0
            Me.Cursor = Cursors.Default

            F_MsgBox.Show()

        End If

    End Sub

    ''' <summary>
    ''' Sets ScortaMinima on every row in the grid. A value of 0 clears the field to Null instead of
    ''' storing zero.
    ''' </summary>
    Public Sub ModificaScortaMinimaArticoliVisualizzati(ByVal ScortaMinima As Double)

        Dim CMD As New MySqlCommand

        If g_TipoLicenza = "SollerixRead" Then

            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)

        Else

            If MsgBox("Attenzione, procedere con la modifica?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3) <> MsgBoxResult.Yes Then Exit Sub

            Griglia.ClearSelection()

            ProgressBarMenu.Maximum = Griglia.RowCount
            ProgressBarMenu.Value = 0
            Me.Cursor = Cursors.WaitCursor

            BloccaSbloccaFormPerCalcoloListini("Blocca")

            Semaforo("Rosso")

            Dim SqlUpdate As String = ""

            For I As Integer = 0 To Griglia.RowCount - 1

                SqlUpdate = SqlUpdate & "UPDATE TabellaArticoli SET "

                ' Example: ScortaMinima = 5 gives "ScortaMinima = 5 "; 0 gives "ScortaMinima =
                ' Null ". The Double is joined into the SQL as text, in the format of the current
                ' culture.
                If ScortaMinima = 0 Then
                    SqlUpdate = SqlUpdate & "ScortaMinima = Null "
                Else
                    SqlUpdate = SqlUpdate & "ScortaMinima = " & ScortaMinima & " "
                End If

                SqlUpdate = SqlUpdate & "WHERE indice = " & Val(Griglia.Rows(I).Cells(0).FormattedValue) & "; "

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()
            Next

            If SqlUpdate <> "" Then
                CMD.CommandText = SqlUpdate
                CMD.Connection = ConnessioneDB
                CMD.ExecuteNonQuery()
                CMD.Dispose()
            End If

            Semaforo("Verde")

            ' No operation log is written here; the menu handler that calls this writes it.
            BloccaSbloccaFormPerCalcoloListini("Sblocca")

            CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
            CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

            StringaScriviValoreAggiornamentoDB("Articoli", True)

            Call AggiornaGrigliaArticoli()

            ProgressBarMenu.Value = 0
            Me.Cursor = Cursors.Default

            F_MsgBox.Show()

        End If

    End Sub

    ''' <summary>
    ''' Works like the minimum stock edit but on QuantitaRiordino, where 0 likewise becomes Null.
    ''' </summary>
    Public Sub ModificaQuantitaRiordinoArticoliVisualizzati(ByVal QuantitaRiordino As Double)

        Dim CMD As New MySqlCommand

        If g_TipoLicenza = "SollerixRead" Then

            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)

        Else

            If MsgBox("Attenzione, procedere con la modifica?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3) <> MsgBoxResult.Yes Then Exit Sub

            Griglia.ClearSelection()

            ProgressBarMenu.Maximum = Griglia.RowCount
            ProgressBarMenu.Value = 0
            Me.Cursor = Cursors.WaitCursor

            BloccaSbloccaFormPerCalcoloListini("Blocca")

            Semaforo("Rosso")

            Dim SqlUpdate As String = ""

            For I As Integer = 0 To Griglia.RowCount - 1

                SqlUpdate = SqlUpdate & "UPDATE TabellaArticoli SET "

                ' Zero is written as Null, so a reorder quantity of 0 and no reorder quantity are
                ' stored the same way.
                If QuantitaRiordino = 0 Then
                    SqlUpdate = SqlUpdate & "QuantitaRiordino = Null "
                Else
                    SqlUpdate = SqlUpdate & "QuantitaRiordino = " & QuantitaRiordino & " "
                End If

                SqlUpdate = SqlUpdate & "WHERE indice = " & Val(Griglia.Rows(I).Cells(0).FormattedValue) & "; "

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()
            Next

            If SqlUpdate <> "" Then
                CMD.CommandText = SqlUpdate
                CMD.Connection = ConnessioneDB
                CMD.ExecuteNonQuery()
                CMD.Dispose()
            End If

            Semaforo("Verde")

            BloccaSbloccaFormPerCalcoloListini("Sblocca")

            CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
            CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

            StringaScriviValoreAggiornamentoDB("Articoli", True)

            Call AggiornaGrigliaArticoli()

            ProgressBarMenu.Value = 0
            Me.Cursor = Cursors.Default

            F_MsgBox.Show()

        End If

    End Sub

    ''' <summary>
    ''' For every row in the grid, sets to 1 the Magazzino column of each warehouse entry in
    ''' VMagazzini. Rows are matched on Codice from the second grid column, not on the index in the
    ''' first.
    ''' </summary>
    Public Sub InserisciArticoliVisualizzatiInTuttiIMagazzini()

        Dim CMD As New MySqlCommand

        If g_TipoLicenza = "SollerixRead" Then

            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)

        Else

            If MsgBox("Attenzione, procedere con la modifica?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3) <> MsgBoxResult.Yes Then Exit Sub

            Griglia.ClearSelection()

            ProgressBarMenu.Maximum = Griglia.RowCount
            ProgressBarMenu.Value = 0
            Me.Cursor = Cursors.WaitCursor

            BloccaSbloccaFormPerCalcoloListini("Blocca")

            Semaforo("Rosso")

            Dim SqlUpdate As String = ""

            For K As Integer = 0 To Griglia.RowCount - 1

                SqlUpdate = SqlUpdate & "UPDATE TabellaArticoli SET "

                ' Walks slots 1 to 20 of VMagazzini; empty names are skipped, and each filled one
                ' adds " Magazzino<name> = 1,". Example: names "1" and "3" give "SET  Magazzino1 =
                ' 1, Magazzino3 = 1,".
                For I As Integer = 1 To 20
                    If VMagazzini(I, 1) <> "" Then
                        SqlUpdate = SqlUpdate & " Magazzino" & VMagazzini(I, 1) & " = 1,"
                    End If
                Next
                ' Removes the last character of the whole batch, which is the trailing comma of
                ' this row's SET list when at least one warehouse was added.
                SqlUpdate = Mid(SqlUpdate, 1, SqlUpdate.Length - 1)

                ' Codice is text, so it is quoted; the cell value passes through ConvertiInStringa
                ' before it goes inside the quotes.
                SqlUpdate = SqlUpdate & " WHERE Codice = '" & ConvertiInStringa(CStr(Griglia.Rows(K).Cells(1).FormattedValue)) & "';"

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()
            Next

            If SqlUpdate <> "" Then
                CMD.CommandText = SqlUpdate
                CMD.Connection = ConnessioneDB
                CMD.ExecuteNonQuery()
                CMD.Dispose()
            End If

            Semaforo("Verde")

            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica stato articoli di magazzino (Check: ... non movimentare le giacenze...)", False)

            BloccaSbloccaFormPerCalcoloListini("Sblocca")

            CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
            CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

            StringaScriviValoreAggiornamentoDB("Articoli", True)

            Call AggiornaGrigliaArticoli()

            ProgressBarMenu.Value = 0
            Me.Cursor = Cursors.Default

            F_MsgBox.Show()
        End If

    End Sub

#End Region

#Region " FILTRI AGGIUNTIVI "

    ''' <summary>
    ''' Boolean.GetHashCode returns 1 for True and 0 for False, so this stores the same 0/1 values
    ''' as ConvertiTrueFalse in the other handlers.
    ''' </summary>
    Private Sub NoQtaUgualeAZero_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NoQtaUgualeAZero.MouseUp

        ScriviVarInteger("F_Magazzino_NoQtaUgualeAZero", NoQtaUgualeAZero.Checked.GetHashCode())

        AggiornaGrigliaArticoli()

    End Sub

    Private Sub NoQtaMinoreDiZero_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NoQtaMinoreDiZero.MouseUp

        ScriviVarInteger("F_Magazzino_NoQtaMinoreDiZero", NoQtaMinoreDiZero.Checked.GetHashCode())

        AggiornaGrigliaArticoli()

    End Sub

    Private Sub NoQtaMaggioreDiZero_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NoQtaMaggioreDiZero.MouseUp

        ScriviVarInteger("F_Magazzino_NoQtaMaggioreDiZero", NoQtaMaggioreDiZero.Checked.GetHashCode())

        AggiornaGrigliaArticoli()

    End Sub

    ''' <summary>
    ''' Customer orders and supplier orders are shown one at a time: checking this clears the other
    ''' box before the grid is rebuilt.
    ''' </summary>
    Private Sub VisualizzaOrdinatiDaCliente_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaOrdinatiDaCliente.MouseUp

        VisualizzaOrdinatiAFornitore.Checked = False
        AggiornaGrigliaArticoli()

    End Sub

    ''' <summary>
    ''' The same mutual exclusion as above, seen from the supplier side.
    ''' </summary>
    Private Sub VisualizzaOrdinatiAFornitore_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaOrdinatiAFornitore.MouseUp

        VisualizzaOrdinatiDaCliente.Checked = False
        AggiornaGrigliaArticoli()

    End Sub

    ''' <summary>
    ''' No setting is saved here; the box state only drives the rebuilt grid.
    ''' </summary>
    Private Sub VisualizzaNonMovimentano_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaNonMovimentano.MouseUp

        AggiornaGrigliaArticoli()

    End Sub


#End Region

#Region " MENU DI SELEZIONE ARTICOLI: CONTESTUALE "

    ''' <summary>
    ''' Both status items call the same routine; any text other than "Attivo" marks the articles
    ''' inactive.
    ''' </summary>
    Private Sub AttivoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AttivoToolStripMenuItem.Click
        ModificaStatoArticoliVisualizzati("Attivo")
    End Sub

    Private Sub NonAttivoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NonAttivoToolStripMenuItem.Click
        ModificaStatoArticoliVisualizzati("Non Attivo")
    End Sub

    ''' <summary>
    ''' Only "Movimenta" clears the flag; "Non Movimentare" sets it through the else branch.
    ''' </summary>
    Private Sub MovimentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MovimentaToolStripMenuItem.Click
        ModificaMovimentazioneGiacenzeArticoliVisualizzati("Movimenta")
    End Sub

    Private Sub NonMovimentareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NonMovimentareToolStripMenuItem.Click
        ModificaMovimentazioneGiacenzeArticoliVisualizzati("Non Movimentare")
    End Sub

    Private Sub ScortaMinimaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScortaMinimaToolStripMenuItem.Click

        Dim TMP As String

        ' InputBox returns an empty string when the user cancels or confirms with no text, so both
        ' cases count as a cancelled operation.
        TMP = InputBox("Scorta minima da impostare agli articoli visualizzati nel magazzino:", "Scorta minima")

        If TMP = "" Then

            MsgBox("Operazione annullata!", MsgBoxStyle.Information)
        Else
            ' The text goes through ConvertiInNumero before the bulk edit, so 0 clears the minimum
            ' stock of the rows shown. The called routine still asks for its own confirmation.
            ModificaScortaMinimaArticoliVisualizzati(ConvertiInNumero(TMP))

            ' Sets the flag on F_PrimoAvvio after the edit, since minimum stock has changed for
            ' the rows shown.
            F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True

            ' The log entry is written whenever text was entered, even if the bulk edit stopped at
            ' its licence check or confirmation.
            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica scorta minima articoli di magazzino", False)
        End If

    End Sub


#End Region

End Class
