' Lets the user pick one row from a list chosen by a string key, and filters that list as they
' type. Load resets the globals that are handed back, builds a five-column DataTable and has
' CaricaElenco fill it. The rows come from the in-memory DataSetGenericoDiAppoggio tables, from
' queries on the shared ConnessioneDB, or from fixed or on-screen lists. The grid shows the table
' through its DefaultView, which Cerca_TextChanged filters. ConfermaSelezione copies the current
' row into the globals and closes; Annulla closes without copying, which leaves the values Load
' reset.
Imports MySql.Data.MySqlClient

''' <summary>
''' Finestra di ricerca comune. Il chiamante imposta g_CosaCercareInGriglia_FormCercaInGriglia (cosa
''' cercare) e g_StringaDaCercareInGriglia_FormCercaInGriglia (testo iniziale) e apre con ShowDialog;
''' la riga scelta torna in g_IndiceRicercato (0 = nessuna scelta) e g_Descrizione1..4Ricercata.
''' </summary>
Public Class F_CercaInGriglia

    ' Columns: Indice (hidden), Descrizione1..Descrizione4 (the values handed back).
    Dim Elenco As New DataTable

    Private Sub F_CercaInGriglia_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        ' These are cleared first, so closing with Annulla or the window's X hands back 0 and
        ' empty descriptions.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""

        Elenco.Columns.Add("Indice", GetType(Long))
        Elenco.Columns.Add("Descrizione1", GetType(String))
        Elenco.Columns.Add("Descrizione2", GetType(String))
        Elenco.Columns.Add("Descrizione3", GetType(String))
        Elenco.Columns.Add("Descrizione4", GetType(String))

        CaricaElenco()

        ' The grid is bound to DefaultView rather than to the table, so the RowFilter set in
        ' Cerca_TextChanged filters what the grid shows.
        Griglia.DataSource = Elenco.DefaultView
        Griglia.Columns(0).Visible = False
        For Colonna As Integer = 1 To 4
            Griglia.Columns(Colonna).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Next

        ' Setting a non-empty starting text raises TextChanged, so the filter is already applied
        ' when the window appears. The caret goes to the end so that typing extends the text.
        Cerca.Text = g_StringaDaCercareInGriglia_FormCercaInGriglia
        Cerca.SelectionStart = Len(Cerca.Text)

    End Sub

    ''' <summary>
    ''' Every row passes through here: DBNull becomes 0 for the index and "" for each description,
    ''' so the typed columns and the text filter never meet a null.
    ''' </summary>
    Sub Aggiungi(ByVal Indice As Object, ByVal Descrizione1 As Object, Optional ByVal Descrizione2 As Object = "", Optional ByVal Descrizione3 As Object = "", Optional ByVal Descrizione4 As Object = "")
        Elenco.Rows.Add(IIf(IsDBNull(Indice), 0, Indice),
                        IIf(IsDBNull(Descrizione1), "", Descrizione1), IIf(IsDBNull(Descrizione2), "", Descrizione2),
                        IIf(IsDBNull(Descrizione3), "", Descrizione3), IIf(IsDBNull(Descrizione4), "", Descrizione4))
    End Sub

    ''' <summary>
    ''' Elenco per tipo di ricerca, dalle tabelle in memoria o dal database.
    ''' </summary>
    Sub CaricaElenco()

        Dim Comando As New MySqlCommand
        Dim Riga As MySqlDataReader
        Comando.Connection = ConnessioneDB

        ' An unknown key adds no rows and keeps the designer title, so the window opens empty.
        Select Case g_CosaCercareInGriglia_FormCercaInGriglia

            Case "Anagrafiche"
                Me.Text = "Ricerca anagrafiche"
                For Each Dato As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("", "RagioneSociale")
                    Aggiungi(Dato("Indice"), Dato("Codice"), Dato("RagioneSociale"), Dato("Comune"))
                Next

            Case "Destinazioni"
                Me.Text = "Ricerca destinazioni"
                ' Only destinations of the customer whose index is shown in F_Documenti are
                ' listed; empty or non-numeric text gives Val 0, so the filter becomes
                ' "IndiceAnagrafica = 0".
                For Each Dato As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("IndiceAnagrafica = " & Val(F_Documenti.IndiceAnagrafica.Text), "RagioneSocialeDestinazione")
                    Aggiungi(Dato("Indice"), Dato("RagioneSocialeDestinazione"), Dato("IndirizzoDestinazione"), Dato("ComuneDestinazione"), Dato("ProvinciaDestinazione"))
                Next

            Case "TipiDiDocumenti"
                Me.Text = "Ricerca tipi di documento"
                For Each Dato As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("", "Ordinamento")
                    ' These rows have no database index, so their position 1, 2, 3… in sort order
                    ' is used instead; it is never 0, which stands for no choice. The code is
                    ' handed back in Descrizione1.
                    Aggiungi(Elenco.Rows.Count + 1, Dato("Codice"), Dato("Documento"))
                Next

            Case "PagamentiSingoli"
                Me.Text = "Metodo di pagamento"
                For Each Dato As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Select("NumeroRate <= 1", "Descrizione")
                    Aggiungi(Elenco.Rows.Count + 1, Dato("Codice"), Dato("Descrizione"))
                Next

            Case "ContiPrimaNota"
                Me.Text = "Conto di prima nota"
                Comando.CommandText = "Select Indice, Conto FROM TabellaContiPrimaNota WHERE Indice > 0 ORDER BY Conto "
                ' ConnessioneDB is shared, and a MySQL connection allows one open reader at a
                ' time, so each reader is closed before its case ends.
                Riga = Comando.ExecuteReader()
                While Riga.Read
                    Aggiungi(Riga("Indice"), Riga("Conto"))
                End While
                Riga.Close()

            Case "ArticoliComposti"
                Me.Text = "Ricerca articoli composti"
                ' TabellaDistintaBase holds one row per component. Grouping by the composite's
                ' index with MIN yields one line per composite article, with a code and a
                ' description.
                Comando.CommandText = "Select IndiceArticoloComposto, MIN(CodiceArticoloComposto) as Codice, MIN(DescrizioneArticoloComposto) as Descrizione FROM TabellaDistintaBase GROUP BY IndiceArticoloComposto ORDER BY Codice "
                Riga = Comando.ExecuteReader()
                While Riga.Read
                    Aggiungi(Riga("IndiceArticoloComposto"), Riga("Codice"), Riga("Descrizione"))
                End While
                Riga.Close()

            Case "ListinoBanco"
                Me.Text = "Listino"
                For Each Listino As String In New String() {"Acquisto", "Vendita 1", "Vendita 2", "Vendita 3", "Vendita 4", "Vendita 5"}
                    Aggiungi(Elenco.Rows.Count + 1, Listino)
                Next

            Case "ChiusureBanco"
                Me.Text = "Chiusure misuratore fiscale"
                For Each Voce As Object In F_Banco.ComboBox1.Items
                    If Trim(Voce.ToString) <> "" Then Aggiungi(Elenco.Rows.Count + 1, Voce.ToString)
                Next

        End Select

        Comando.Dispose()

    End Sub

    Private Sub Cerca_TextChanged(sender As Object, e As System.EventArgs) Handles Cerca.TextChanged
        ' Escapes the text for a DataView LIKE expression: quotes are doubled, then "[" and "%"
        ' are bracketed as literals. "[" is replaced first so the brackets added around "%" are
        ' not escaped again; "50%" becomes "50[%]".
        Dim Testo As String = Replace(Replace(Replace(Trim(Cerca.Text), "'", "''"), "[", "[[]"), "%", "[%]")
        If Testo = "" Then
            Elenco.DefaultView.RowFilter = ""
        Else
            ' The text may appear anywhere in any of the four description columns; Indice is never
            ' searched.
            Elenco.DefaultView.RowFilter = "Descrizione1 LIKE '%" & Testo & "%' OR Descrizione2 LIKE '%" & Testo & "%' OR Descrizione3 LIKE '%" & Testo & "%' OR Descrizione4 LIKE '%" & Testo & "%'"
        End If
    End Sub

    Private Sub Cerca_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Cerca.KeyDown
        ' Arrow keys move through the results while typing.
        If Griglia.RowCount = 0 Or Griglia.CurrentRow Is Nothing Then Exit Sub
        If e.KeyCode = Keys.Down And Griglia.CurrentRow.Index < Griglia.RowCount - 1 Then
            ' Cell 1 is used because a cell in a hidden column cannot become the current cell.
            Griglia.CurrentCell = Griglia.Rows(Griglia.CurrentRow.Index + 1).Cells(1)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Up And Griglia.CurrentRow.Index > 0 Then
            Griglia.CurrentCell = Griglia.Rows(Griglia.CurrentRow.Index - 1).Cells(1)
            e.Handled = True
        End If
    End Sub

    Sub ConfermaSelezione()
        ' With an empty or fully filtered list there is no current row, and nothing is handed
        ' back.
        If Griglia.CurrentRow Is Nothing Then Exit Sub
        With Griglia.CurrentRow
            ' For TipiDiDocumenti, PagamentiSingoli, ListinoBanco and ChiusureBanco this is the
            ' row position, not a database key.
            g_IndiceRicercato = .Cells(0).Value
            g_Descrizione1Ricercata = .Cells(1).Value
            g_Descrizione2Ricercata = .Cells(2).Value
            g_Descrizione3Ricercata = .Cells(3).Value
            g_Descrizione4Ricercata = .Cells(4).Value
        End With
        Me.Close()
    End Sub

    Private Sub Seleziona_Click(sender As System.Object, e As System.EventArgs) Handles Seleziona.Click
        ConfermaSelezione()
    End Sub

    Private Sub Griglia_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellDoubleClick
        ' RowIndex -1 is the header row, so double-clicking a header does not choose anything.
        If e.RowIndex >= 0 Then ConfermaSelezione()
    End Sub

    Private Sub Annulla_Click(sender As System.Object, e As System.EventArgs) Handles Annulla.Click
        Me.Close()
    End Sub

End Class
