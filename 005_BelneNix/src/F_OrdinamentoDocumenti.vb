' Lets the user reorder the active document types in a grid and writes the new order back to
' TabellaTipiDiDocumenti when the form closes. Load builds four fixed columns, then fills code and
' description from a query chosen by g_OrdinamentoDocumentiAvvio. Rows move by drag-and-drop.
' MouseDown records the source row and MouseMove starts the drag. DragOver tracks the target row
' through RigaDoveMitrovo, whose TextChanged highlights it, and DragDrop moves the row and sets
' SpostamentiEffettuati. Closing always saves the grid order as 1..n, and only a recorded drag
' also triggers the log, the dataset reload and the menu rebuild.
Imports MySql.Data.MySqlClient

Public Class F_OrdinamentoDocumenti

#Region "Dichiarazione variabili e costanti a livello di form"

    ''' <summary>
    ''' Row under the pointer at MouseDown, -1 outside the rows; DragDrop removes the row at this
    ''' index.
    ''' </summary>
    Private fromIndex As Integer
    ''' <summary>
    ''' Target row from HitTest during DragOver and DragDrop; -1 when the pointer is over the header
    ''' or the empty area.
    ''' </summary>
    Private dragIndex As Integer
    ''' <summary>
    ''' Dead zone around the press point; Rectangle.Empty means no drag may start.
    ''' </summary>
    Private dragRect As Rectangle
    Private TipoCursore As String

    'Variabile che mi indica l'effettuazione di spostamenti
    Private SpostamentiEffettuati As Boolean

#End Region

    Public Sub New()

        InitializeComponent()

        ' MouseDown is wired here instead of with Handles; it must have set fromIndex and dragRect
        ' before Griglia_MouseMove can start a drag.
        AddHandler Griglia.MouseDown, AddressOf Griglia_MouseDown

    End Sub

    Private Sub F_OrdinamentoDocumenti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Saving runs on every close, even without moves, so the stored order always follows the
        ' rows currently in the grid.
        SalvaOrdinamento()

        ' Only DragDrop sets this flag; moves made through the button columns in Griglia_MouseUp
        ' do not.
        If SpostamentiEffettuati Then

            'Richiamo la funzione di scrittura log
            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica ordinamento documenti in menù", False)
            End If

            'Azzero il DS di appoggio e lo ricarico 
            CaricaDatasetGenericoDiAppoggio("TabellaTipologieDocumenti")

            'Il db va successivo alla caricadatasetgenericodiappoggio
            StringaScriviValoreAggiornamentoDB("Configurazioni", True)

            'Ricarico il Menu
            F_PrimoAvvio.CaricaDocumentiInMenu()

        End If

        Me.Dispose()
    End Sub

    Private Sub F_OrdinamentoDocumenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        'Setta l'icona se richiesto
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        'Applicazione del font griglie
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        
        'Nessuno spostamento effettuato all'inizio
        SpostamentiEffettuati = False

        'Dimensiona ed imposta i parametri della griglia dei documenti
        DimensionaGriglia()

        ' The columns must exist first, because loading writes into Cells(0) and Cells(1) of each
        ' new row.
        CaricaDocumentiInGriglia()

        Griglia.ClearSelection()
    End Sub

    'Dimensiona ed imposta i parametri della griglia dei documenti
    Public Sub DimensionaGriglia()

        Griglia.Visible = False

        Griglia.DataSource = Nothing

        'Mi assicuro che non ci sia nessuna colonna, fne riga
        Griglia.RowCount = 1
        ' Removing every column also removes the rows. Loading therefore always starts from an
        ' empty grid.
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0

        Griglia.Refresh()

        'Creo la colonna di codice che contiene il prg
        Dim NewColonnaCodice As New DataGridViewTextBoxColumn
        NewColonnaCodice.HeaderText = "Codice"
        NewColonnaCodice.Width = 60

        'Creo la colonna dell'articolo
        Dim NewColonnaDocumento As New DataGridViewTextBoxColumn
        NewColonnaDocumento.HeaderText = "Descrizione"
        NewColonnaDocumento.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


        'Creo la colonna dei pulsanti
        Dim NewColonnaCodiceEliminaPulsante As New DataGridViewButtonColumn
        NewColonnaCodiceEliminaPulsante.Text = "↑"
        NewColonnaCodiceEliminaPulsante.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        NewColonnaCodiceEliminaPulsante.DataPropertyName = ""
        NewColonnaCodiceEliminaPulsante.UseColumnTextForButtonValue = True
        NewColonnaCodiceEliminaPulsante.HeaderText = ""
        NewColonnaCodiceEliminaPulsante.Name = ""
        NewColonnaCodiceEliminaPulsante.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        NewColonnaCodiceEliminaPulsante.Width = 30

        'Creo la colonna dei pulsanti
        Dim NewColonnaCodiceModificaPulsante As New DataGridViewButtonColumn
        NewColonnaCodiceModificaPulsante.Text = "↓"
        NewColonnaCodiceModificaPulsante.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        NewColonnaCodiceModificaPulsante.DataPropertyName = ""
        NewColonnaCodiceModificaPulsante.UseColumnTextForButtonValue = True
        NewColonnaCodiceModificaPulsante.HeaderText = ""
        NewColonnaCodiceModificaPulsante.Name = ""
        NewColonnaCodiceModificaPulsante.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        NewColonnaCodiceModificaPulsante.Width = 30

        'Aggiungo le colonne alla griglia
        Griglia.Columns.Insert(0, NewColonnaCodice)
        Griglia.Columns.Insert(1, NewColonnaDocumento)
        Griglia.Columns.Insert(2, NewColonnaCodiceEliminaPulsante)
        Griglia.Columns.Insert(3, NewColonnaCodiceModificaPulsante)

        ' Both button columns start hidden; the up/down logic in Griglia_MouseUp still keys on
        ' these two indexes.
        Griglia.Columns(2).Visible = False
        Griglia.Columns(3).Visible = False

        ' Header clicks cannot re-sort the rows, so the visible order changes only through the
        ' move handlers and is exactly what gets saved.
        For I = 0 To Griglia.ColumnCount - 1
            'Connota il tipo della cella
            Griglia.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next I

        Griglia.Visible = True
        Griglia.ClearSelection()

    End Sub

    Public Sub CaricaDocumentiInGriglia()

        ' Any error from here on is skipped, so a failing query leaves the grid with whatever rows
        ' were added before it.
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Riga As MySqlDataReader

        ' Default: every active document type, in its stored Ordinamento.
        g_Comando = "Select Codice, Documento FROM TabellaTipiDiDocumenti WHERE attivo = 1 order by Ordinamento "

        'TipoDoc
        If g_OrdinamentoDocumentiAvvio = "Uscita" Then
            ' Outgoing mode: only types whose parameters have DocumentoDaTerzi = 0.
            g_Comando = "Select Codice, Documento FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice WHERE Attivo = 1 and DocumentoDaTerzi = 0 order by Ordinamento "
        End If
        If g_OrdinamentoDocumentiAvvio = "Ingresso" Then
            ' Incoming mode: only DocumentoDaTerzi = 1, ordered by the separate
            ' OrdinamentoIngresso column instead of Ordinamento.
            g_Comando = "Select Codice, Documento FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice WHERE Attivo = 1 and DocumentoDaTerzi = 1 order by OrdinamentoIngresso "
        End If

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Riga = Comando.ExecuteReader

        If Riga.HasRows Then
            Do While Riga.Read

                Griglia.Rows.Add()

                ' Rows.Add appends, so RowCount - 1 is always the row just created.
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = Riga("Codice")
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = Riga("Documento")


            Loop

        End If

        ' Closing the reader frees the shared ConnessioneDB for the UPDATE commands run later
        ' through the same connection.
        Riga.Close()

        On Error GoTo 0

    End Sub
    Public Sub SalvaOrdinamento()

        On Error Resume Next

        Dim Comando As New MySqlCommand
       
        Dim i As Integer
        Dim PercOrdinamento As Integer

        ' Positions are 1-based and follow the grid order: rows A, B, C are written as 1, 2, 3.
        PercOrdinamento = 1

        For i = 0 To Griglia.RowCount - 1

            g_Comando = "UPDATE TabellaTipiDiDocumenti SET "

            g_Comando += "Ordinamento = " & PercOrdinamento & ", "

            ' In incoming mode both columns get the same number; in any other mode
            ' OrdinamentoIngresso is cleared for each saved row.
            If g_OrdinamentoDocumentiAvvio = "Ingresso" Then
                g_Comando += "OrdinamentoIngresso = " & PercOrdinamento & " "
            Else
                g_Comando += "OrdinamentoIngresso = Null "
            End If


            ' Only rows present in the grid are updated, so types excluded by the load query keep
            ' their stored order.
            g_Comando += "WHERE Codice = '" & ConvertiInStringa(Griglia.Rows(i).Cells(0).FormattedValue) & "' "

            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB

            Comando.ExecuteNonQuery()
            Comando.Dispose()

            PercOrdinamento = PercOrdinamento + 1


        Next
        On Error GoTo 0

    End Sub

    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp


        On Error Resume Next

        ' Restores the normal selection background after DragOver's LightGray highlight.
        Griglia.DefaultCellStyle.SelectionBackColor = RigaDoveMitrovo.BackColor

        If Griglia.CurrentCellAddress.X = 2 Then

            Dim indice As Integer
            Dim TempCodice As String
            Dim TempDocumento As String

            indice = Griglia.CurrentRow.Index

            If indice > 0 Then
                ' Up move on rows A, B, C with B at indice 1: a blank row goes in at 0, B shifts
                ' to 2, its values are copied into the blank row and row 2 is removed, giving B,
                ' A, C.
                Griglia.Rows.Insert(indice - 1, 1)

                TempCodice = Griglia.Rows(indice + 1).Cells(0).FormattedValue
                TempDocumento = Griglia.Rows(indice + 1).Cells(1).FormattedValue
                Griglia.Rows.RemoveAt(indice + 1)
                Griglia.Rows(indice - 1).Cells(0).Value = TempCodice
                Griglia.Rows(indice - 1).Cells(1).Value = TempDocumento

                Griglia.Rows(indice - 1).Cells(0).Selected = True
            End If
        End If

        If Griglia.CurrentCellAddress.X = 3 Then

            Dim indice As Integer
            Dim TempCodice As String
            Dim TempDocumento As String

            indice = Griglia.CurrentRow.Index

            If indice < Griglia.RowCount - 1 Then
                ' Down move on A, B, C with B at indice 1: a blank goes in at 1, B shifts to 2 and
                ' C to 3; C is copied into the blank and row 3 removed, giving A, C, B.
                Griglia.Rows.Insert(indice, 1)

                TempCodice = Griglia.Rows(indice + 2).Cells(0).FormattedValue
                TempDocumento = Griglia.Rows(indice + 2).Cells(1).FormattedValue
                Griglia.Rows.RemoveAt(indice + 2)
                Griglia.Rows(indice).Cells(0).Value = TempCodice
                Griglia.Rows(indice).Cells(1).Value = TempDocumento


            End If
        End If

        ' Undoes the LightGray foreground that DragOver sets on the current row.
        For I = 0 To Griglia.RowCount - 1

            Griglia.Rows(I).DefaultCellStyle.SelectionForeColor = Color.White

        Next

        Griglia.DefaultCellStyle.SelectionForeColor = Color.White

        On Error GoTo 0

    End Sub

    Private Sub Griglia_DragDrop(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DragEventArgs) Handles Griglia.DragDrop

        On Error Resume Next

        Dim myRow As DataGridViewRow
        Dim clientPoint As Point

        ' Calcola la riga dove è avvenuto il mouse up
        clientPoint = Griglia.PointToClient( _
        New Point(e.X, e.Y))
        ' e.X and e.Y are in screen coordinates, so they are converted to grid coordinates before
        ' HitTest.
        dragIndex = Griglia.HitTest( _
        clientPoint.X, clientPoint.Y).RowIndex

        ' Per evitare errori, esce se il mouse è avvenuto
        ' in un punto non valido
        If dragIndex < 0 Then Exit Sub

        ' Se la sorgente è un DataGridViewRow esegue l'operazione
        If e.Effect = DragDropEffects.Move Then
            ' Rimuove dall'elenco la riga trascinata
            myRow = e.Data.GetData(GetType( _
                DataGridViewRow))
            ' Removal comes before insertion, so indexes after fromIndex shift up: in A, B, C, D
            ' dragging B (1) onto D (3) gives A, C, D, then B at 3, ending as A, C, D, B.
            Griglia.Rows.RemoveAt(fromIndex)
            ' e la inserisce nella nuova posizione
            Griglia.Rows.Insert(dragIndex, myRow)

            ' Puts back the normal selection background and selects the moved row at its new
            ' place.
            Griglia.DefaultCellStyle.SelectionBackColor = RigaDoveMitrovo.BackColor
            Griglia.Rows(dragIndex).DefaultCellStyle.SelectionForeColor = Color.White
            Griglia.Rows(dragIndex).Cells(0).Selected = True

        End If

        For I = 0 To Griglia.RowCount - 1

            Griglia.Rows(I).DefaultCellStyle.SelectionForeColor = Color.White

        Next

        Griglia.DefaultCellStyle.SelectionForeColor = Color.White

        'Segnalo l'avvenuto spostamento
        SpostamentiEffettuati = True
        Me.Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    Private Sub Griglia_DragOver(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DragEventArgs) Handles Griglia.DragOver


        On Error Resume Next

        ' The Move effect is what lets DragDrop's e.Effect check pass.
        e.Effect = DragDropEffects.Move
        Dim clientPoint As Point

        ' Calcola la riga su cui si trova il mouse
        clientPoint = Griglia.PointToClient( _
        New Point(e.X, e.Y))
        dragIndex = Griglia.HitTest( _
        clientPoint.X, clientPoint.Y).RowIndex

        On Error Resume Next

        ' TextChanged fires only when the number differs, so the highlight moves once per row
        ' crossed rather than on every DragOver.
        RigaDoveMitrovo.Text = dragIndex


        On Error GoTo 0


        'Serve solo per capire in quale riga mi trovo per poter scurire il colore della stessa 
        Griglia.Rows(Griglia.CurrentRow.Index).DefaultCellStyle.SelectionForeColor = Color.LightGray

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Remembers the pressed row and a drag-size rectangle centred on the pointer; Griglia_MouseMove
    ''' starts the drag once the pointer leaves it. A press outside the rows clears the rectangle.
    ''' </summary>
    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        fromIndex = Griglia.HitTest(e.X, e.Y).RowIndex

        If fromIndex <> -1 Then
            Dim dragSize As Size = SystemInformation.DragSize
            dragRect = New Rectangle(New Point(e.X - (dragSize.Width \ 2), e.Y - (dragSize.Height \ 2)), dragSize)
        Else
            dragRect = Rectangle.Empty
        End If

    End Sub

    Private Sub Griglia_MouseMove(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseMove

        On Error Resume Next

        ' Esce se non sta trascinando una riga sulla griglia
        If (e.Button And MouseButtons.Left) = _
            MouseButtons.Left Then

            ' A press outside the rows leaves dragRect empty, so no drag starts; inside the
            ' rectangle small pointer jitter is ignored.
            If dragRect <> Rectangle.Empty AndAlso _
            Not dragRect.Contains(e.X, e.Y) Then

                ' Avvia il drag-and-drop
                Griglia.DoDragDrop(Griglia.Rows( _
                    fromIndex), DragDropEffects.Move)
            End If
        End If


        On Error GoTo 0

    End Sub

    Private Sub RigaDoveMitrovo_TextChanged(sender As Object, e As EventArgs) Handles RigaDoveMitrovo.TextChanged

        On Error Resume Next


        ' LightGray background marks the row under the pointer while dragging; Griglia_MouseUp and
        ' DragDrop restore the normal colour.
        Griglia.DefaultCellStyle.SelectionBackColor = Color.LightGray

        ' Val turns the text back into the HitTest index; -1 (header or empty area) clears the
        ' selection instead of selecting a row.
        If Val(RigaDoveMitrovo.Text) >= 0 Then
            Griglia.Rows(CInt(Val(RigaDoveMitrovo.Text))).Cells(0).Selected = True
        Else
            Griglia.ClearSelection()
        End If

        On Error GoTo 0


    End Sub

End Class
