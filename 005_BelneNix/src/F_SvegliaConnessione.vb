' A form that keeps two MySQL connections in use and reloads cached tables when the database
' reports a change. On load it styles two grids, fills them once and starts Timer1. Each tick
' reopens both connections when the internet check returns False, then re-queries the Indice
' column of TabellaIva through ConnessioneDB and of TabellaAllegati through ConnessioneDB_FILE.
' Unless a dataset load is already running, it compares the three global change markers before and
' after LeggiValoriAggiornamentoDB. For each marker that moved, it reloads its group of tables and
' bumps the matching counter label on F_PrimoAvvio.
Imports MySql.Data.MySqlClient

Public Class F_SvegliaConnessione

    ''' <summary>
    ''' These hold the marker values seen on the previous tick. They start as Nothing, and the tick
    ''' uses that to set a baseline without reloading anything.
    ''' </summary>
    Dim UltimoValoreConfigurazioniAggiornamentoDB As String
    Dim UltimoValoreArticoliAggiornamentoDB As String
    Dim UltimoValoreAnagraficheAggiornamentoDB As String

    Private Sub F_SvegliaConnessione_Load(sender As Object, e As EventArgs) Handles Me.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia2.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia2.DefaultCellStyle.ForeColor = Color.Black


        AggiornaGriglia()
        AggiornaGrigliaFile()

        Timer1.Start()

    End Sub

    ''' <summary>
    ''' Rebuilds Griglia from scratch on every call, so it can run on each timer tick without
    ''' stacking columns.
    ''' </summary>
    Public Sub AggiornaGriglia()
        Dim DA As MySqlDataAdapter


        Dim Comando As String

        ' The grid is hidden while it is torn down and rebuilt, then shown again after the Try
        ' block, even when the query failed.
        Griglia.Visible = False

        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        ' Clearing the columns before the Insert below keeps exactly one Indice column after
        ' repeated calls. AutoGenerateColumns = False stops the DataView from adding its own
        ' columns.
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Griglia.AutoGenerateColumns = False


        Comando = "Select Indice From TabellaIva"

        Try

            Dim DataSet As New DataSet


            DA = New MySqlDataAdapter(Comando, ConnessioneDB)
            DA.Fill(DataSet, "TabellaIva")


            Dim Colonna2 As New DataGridViewTextBoxColumn
            Colonna2.DataPropertyName = "Indice"
            Colonna2.HeaderText = "Indice"
            Colonna2.Name = "Indice"
            Griglia.Columns.Insert(0, Colonna2)

            ' Binding happens only after the column exists, and DataPropertyName links that column
            ' to the Indice field of the view.
            Griglia.DataSource = DataSet.Tables("TabellaIva").DefaultView


        Catch ex As Exception
            ' A failed query shows the message and leaves the grid empty but visible.
            MessageBox.Show(ex.Message)

        Finally


        End Try

        Griglia.Visible = True
        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Same rebuild as AggiornaGriglia, but for Griglia2 and the attachments table through the
    ''' separate ConnessioneDB_FILE connection.
    ''' </summary>
    Public Sub AggiornaGrigliaFile()
        Dim DA_file As MySqlDataAdapter


        Dim Comando As String

        Griglia2.Visible = False

        Griglia2.DataSource = Nothing
        Griglia2.RowCount = 1
        Griglia2.CurrentCell = Nothing
        Griglia2.ColumnCount = 0
        Griglia2.Refresh()
        Griglia2.AutoGenerateColumns = False


        Comando = "Select Indice From TabellaAllegati "

        Try

            Dim DataSet As New DataSet


            DA_file = New MySqlDataAdapter(Comando, ConnessioneDB_FILE)
            DA_file.Fill(DataSet, "TabellaAllegati")


            Dim Colonna2 As New DataGridViewTextBoxColumn
            Colonna2.DataPropertyName = "Indice"
            Colonna2.HeaderText = "Indice"
            Colonna2.Name = "Indice"
            Griglia2.Columns.Insert(0, Colonna2)

            Griglia2.DataSource = DataSet.Tables("TabellaAllegati").DefaultView


        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally


        End Try

        Griglia2.Visible = True
        Griglia2.ClearSelection()

    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Any runtime error in the tick jumps to the errore label, which ends the tick with no
        ' message.
        On Error GoTo errore

        ' When EsistenzaConnessioneInternet returns False, both connections are closed and
        ' reopened in the same order.
        If FunzioniGenerali.EsistenzaConnessioneInternet = False Then
            ConnessioneDB.Close()
            ConnessioneDB_FILE.Close()
            ConnessioneDB.Open()
            ConnessioneDB_FILE.Open()
        End If

        If g_DataUltimoAccesso <> DateValue(Now.Date) Then
        End If


        ' The grids are refreshed before the in-progress check, so they are re-queried on every
        ' tick even while a load is running.
        AggiornaGriglia()
        AggiornaGrigliaFile()


        If g_CaricamentoDatasetInCorso = True Then
            Exit Sub
        End If


        ' These are the marker values from before the read. A change is detected only if
        ' LeggiValoriAggiornamentoDB rewrites the g_Valore globals with newer values.
        UltimoValoreAnagraficheAggiornamentoDB = g_ValoreAnagraficheAggiornamentoDB
        UltimoValoreArticoliAggiornamentoDB = g_ValoreArticoliAggiornamentoDB
        UltimoValoreConfigurazioniAggiornamentoDB = g_ValoreConfigurazioniAggiornamentoDB

        FunzioniGenerali.LeggiValoriAggiornamentoDB()

        ' When all three earlier values are Nothing, the values just read become the baseline and
        ' nothing is reloaded.
        If UltimoValoreAnagraficheAggiornamentoDB = Nothing And UltimoValoreArticoliAggiornamentoDB = Nothing And UltimoValoreConfigurazioniAggiornamentoDB = Nothing Then

            UltimoValoreAnagraficheAggiornamentoDB = g_ValoreAnagraficheAggiornamentoDB
            UltimoValoreArticoliAggiornamentoDB = g_ValoreArticoliAggiornamentoDB
            UltimoValoreConfigurazioniAggiornamentoDB = g_ValoreConfigurazioniAggiornamentoDB

            Exit Sub
        End If


        ' Each marker triggers only its own group of tables. A change only in the articles marker
        ' reloads just the four article tables.
        If UltimoValoreAnagraficheAggiornamentoDB <> g_ValoreAnagraficheAggiornamentoDB Then
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaAnagrafiche")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaDestinazioniAnagrafica")

            ' The counter is kept as label text. Val turns "3" into 3, and the label then shows
            ' "4".
            F_PrimoAvvio.LabelAggiornamentiAnagrafiche.Text = Val(F_PrimoAvvio.LabelAggiornamentiAnagrafiche.Text) + 1
        End If

        If UltimoValoreArticoliAggiornamentoDB <> g_ValoreArticoliAggiornamentoDB Then
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaArticoli")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaFornitoriArticoli")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaDistintaBase")

            F_PrimoAvvio.LabelAggiornamentiArticoli.Text = Val(F_PrimoAvvio.LabelAggiornamentiArticoli.Text) + 1
        End If

        If UltimoValoreConfigurazioniAggiornamentoDB <> g_ValoreConfigurazioniAggiornamentoDB Then

            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaVariabili")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaUM")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaIva")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaPagamenti")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaBanche")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaDicitureDocumenti")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaMagazzini")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaMassimaliEnasarco")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaTipologieDiarioPresenze")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaAgenti")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaTipologieDocumenti")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaVettori")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaAutomezzi")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaCommesse")
            FunzioniGenerali.CaricaDatasetGenericoDiAppoggio("TabellaLotti")

            F_PrimoAvvio.LabelAggiornamentiConfigurazioni.Text = Val(F_PrimoAvvio.LabelAggiornamentiConfigurazioni.Text) + 1
        End If

        ' Stores the values just read as the ones seen by this tick.
        UltimoValoreAnagraficheAggiornamentoDB = g_ValoreAnagraficheAggiornamentoDB
        UltimoValoreArticoliAggiornamentoDB = g_ValoreArticoliAggiornamentoDB
        UltimoValoreConfigurazioniAggiornamentoDB = g_ValoreConfigurazioniAggiornamentoDB

        On Error GoTo 0

        Exit Sub

errore:


    End Sub
End Class
