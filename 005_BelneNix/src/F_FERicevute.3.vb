' Builds the layout of two invoice grids and loads two bound grids from two databases.
' DimensionaGriglia empties Griglia and Griglia2 and rebuilds each with the same 17 unbound
' columns in fixed positions, hiding eight of them by index; the grids differ only in one button
' caption and in whether the first column can be sorted. AggiornaGrigliaTemp reads
' TabellaFERicevute through the OLE DB connection ConnessioneDBFE, filtered by
' g_CodiceClientezalvoVo and by the Mittente, Dal, Al and DataFattura controls, and binds it to
' GrigliaTemp. AggiornaGrigliaTemp2 reads TabellaFattureElettroniche from MySQL through
' ConnessioneDB into GrigliaTemp2. Each method clears its grids' data source and columns before
' adding new ones, so calling it again replaces the columns rather than stacking them.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.IO
Imports System.Math

Partial Public Class F_FERicevute
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No column gets a Name, so the column index is the only link between a column and the hiding
    ''' and sorting rules applied after the inserts.
    ''' </summary>
    Public Sub DimensionaGriglia()

        ' The grid stays hidden while its columns are torn down and rebuilt, and is shown again
        ' once all 17 are in place.
        Griglia.Visible = False
        ' Unbinding must come first: a DataGridView throws if RowCount or ColumnCount is set while
        ' a DataSource is still attached.
        Griglia.DataSource = Nothing
        ' Mono keeps the cell under the pointer when ColumnCount = 0 drops the rows, and the next
        ' mouse move reads it back (empty grid: out of range); Rows.Clear lets it go.
        Griglia.Rows.Clear()
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        ' Removing every column left from a previous call means a repeated call starts from an
        ' empty grid instead of appending a second set of 17 columns.
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' The text columns below set only header, width and style and have no DataPropertyName, so
        ' their cells hold values only when something writes into the rows directly.
        Dim DataSdi As New DataGridViewTextBoxColumn
        With DataSdi
            .HeaderText = "Data Sdi"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .Width = 80
        End With

        Dim IdSdi As New DataGridViewTextBoxColumn
        With IdSdi
            .HeaderText = "Id Sdi"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 50
        End With

        Dim NomeDocumento As New DataGridViewTextBoxColumn
        With NomeDocumento
            .HeaderText = "IdDocumento"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 90
        End With

        Dim ColDocumento As New DataGridViewTextBoxColumn
        With ColDocumento
            ' A blank header leaves the column title empty.
            .HeaderText = " "
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 50
        End With

        Dim Canale As New DataGridViewTextBoxColumn
        With Canale
            .HeaderText = "Canale"
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .Width = 70
        End With

        Dim IdDestinatario As New DataGridViewTextBoxColumn
        With IdDestinatario
            .HeaderText = "Cod. Dest."
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .Width = 80
        End With

        Dim RagioneSocMittente As New DataGridViewTextBoxColumn
        With RagioneSocMittente
            .HeaderText = "Mittente"
            ' Fill makes Mittente take whatever width the fixed-width columns leave, so it grows
            ' and shrinks with the grid; the Width of 150 is overridden while Fill is in effect.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Width = 150
        End With

        Dim NomeMittente As New DataGridViewTextBoxColumn
        With NomeMittente
            .HeaderText = "Documento"
            .DefaultCellStyle.BackColor = Color.White
            .Width = 250
        End With

        Dim Colspazio As New DataGridViewTextBoxColumn
        With Colspazio
            .HeaderText = " "
            .Width = 100
        End With

        Dim Esito As New DataGridViewTextBoxColumn
        With Esito
            .HeaderText = "Esito"
            .Width = 120
        End With

        Dim Formato As New DataGridViewTextBoxColumn
        With Formato
            .HeaderText = "NomeFile"
            .Width = 50
        End With

        ' With UseColumnTextForButtonValue every button cell shows the column's Text, here
        ' Originale, whatever its own cell value is, so rows need no value written to show the
        ' caption.
        Dim VisOriginale As New DataGridViewButtonColumn
        VisOriginale.Text = "Originale"
        With VisOriginale
            ' Each button column builds its own 8 point Verdana Font object; only the Importa
            ' column uses the bold style.
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .UseColumnTextForButtonValue = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 75
        End With

        Dim VisCompatta As New DataGridViewButtonColumn
        VisCompatta.Text = "Compatta"
        With VisCompatta
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .UseColumnTextForButtonValue = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 75
        End With

        Dim VisNuovo As New DataGridViewButtonColumn
        ' This caption is the one column definition that differs from Griglia2, whose column 13
        ' reads Nuovo ▲ instead.
        VisNuovo.Text = "Archiv. ▼"
        With VisNuovo
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .UseColumnTextForButtonValue = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 75
        End With

        ' Unbound checkbox column at index 14 with an empty header; its cells start without a
        ' value and show unchecked.
        Dim CheckImporta As New DataGridViewCheckBoxColumn
        With CheckImporta
            .HeaderText = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 40
        End With

        Dim ComboImporta As New DataGridViewButtonColumn
        ComboImporta.Text = "Importa »"
        With ComboImporta
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Bold)
            .UseColumnTextForButtonValue = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 90
        End With

        Dim Dettagli As New DataGridViewButtonColumn
        Dettagli.Text = "Dettagli ..."
        With Dettagli
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .UseColumnTextForButtonValue = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 80
        End With

        ' Each Insert position equals the current column count, so the inserts act as appends and
        ' every column ends at the index given as the first argument.
        Griglia.Columns.Insert(0, DataSdi)
        Griglia.Columns.Insert(1, IdSdi)
        Griglia.Columns.Insert(2, NomeDocumento)
        Griglia.Columns.Insert(3, ColDocumento)
        Griglia.Columns.Insert(4, Canale)
        Griglia.Columns.Insert(5, IdDestinatario)
        Griglia.Columns.Insert(6, RagioneSocMittente)
        Griglia.Columns.Insert(7, NomeMittente)
        Griglia.Columns.Insert(8, Colspazio)
        Griglia.Columns.Insert(9, Esito)
        Griglia.Columns.Insert(10, Formato)
        Griglia.Columns.Insert(11, VisOriginale)
        Griglia.Columns.Insert(12, VisCompatta)
        Griglia.Columns.Insert(13, VisNuovo)
        Griglia.Columns.Insert(14, CheckImporta)
        Griglia.Columns.Insert(15, ComboImporta)
        Griglia.Columns.Insert(16, Dettagli)

        ' Hidden indexes: 1 Id Sdi, 2 IdDocumento, 3 blank, 4 Canale, 5 Cod. Dest., 8 blank, 9
        ' Esito, 10 NomeFile. That leaves nine visible columns: Data Sdi, Mittente, Documento and
        ' the six button and checkbox columns at 11 to 16.
        Griglia.Columns.Item(1).Visible = False
        Griglia.Columns.Item(2).Visible = False
        Griglia.Columns.Item(3).Visible = False
        Griglia.Columns.Item(4).Visible = False
        Griglia.Columns.Item(5).Visible = False
        Griglia.Columns.Item(8).Visible = False
        Griglia.Columns.Item(9).Visible = False
        Griglia.Columns.Item(10).Visible = False

        ' The test matches indexes 8 to 16 and makes them NotSortable. Indexes 0 to 7, which
        ' include the visible Data Sdi, Mittente and Documento text columns, keep the text
        ' columns' default automatic sorting on header click.
        For i As Integer = 0 To Griglia.ColumnCount - 1
            If i > 7 Then
                Griglia.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            End If
        Next

        Griglia.Visible = True

        ' Griglia2 goes through the same unbind-and-clear reset, including the Rows.Clear step
        ' explained above.
        Griglia2.Visible = False
        Griglia2.DataSource = Nothing
        Griglia2.Rows.Clear()
        Griglia2.RowCount = 1
        Griglia2.CurrentCell = Nothing
        Griglia2.ColumnCount = 0
        Griglia2.Refresh()

        ' Griglia2 gets its own column objects, because a DataGridViewColumn can belong to only
        ' one grid at a time and adding a Griglia column here would throw.
        Dim DataSdi2 As New DataGridViewTextBoxColumn
        With DataSdi2
            .HeaderText = "Data Sdi"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .Width = 80
        End With

        Dim IdSdi2 As New DataGridViewTextBoxColumn
        With IdSdi2
            .HeaderText = "Id Sdi"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 50
        End With

        Dim NomeDocumento2 As New DataGridViewTextBoxColumn
        With NomeDocumento2
            .HeaderText = "IdDocumento"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 90
        End With

        Dim ColDocumento2 As New DataGridViewTextBoxColumn
        With ColDocumento2
            .HeaderText = " "
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 50
        End With

        Dim Canale2 As New DataGridViewTextBoxColumn
        With Canale2
            .HeaderText = "Canale"
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .Width = 70
        End With

        Dim IdDestinatario2 As New DataGridViewTextBoxColumn
        With IdDestinatario2
            .HeaderText = "Cod. Dest."
            .DefaultCellStyle.BackColor = Color.WhiteSmoke
            .Width = 80
        End With

        Dim RagioneSocMittente2 As New DataGridViewTextBoxColumn
        With RagioneSocMittente2
            .HeaderText = "Mittente"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Width = 150
        End With

        Dim NomeMittente2 As New DataGridViewTextBoxColumn
        With NomeMittente2
            .HeaderText = "Documento"
            .DefaultCellStyle.BackColor = Color.White
            .Width = 250
        End With

        Dim Colspazio2 As New DataGridViewTextBoxColumn
        With Colspazio2
            .HeaderText = " "
            .Width = 100
        End With

        Dim Esito2 As New DataGridViewTextBoxColumn
        With Esito2
            .HeaderText = "Esito"
            .Width = 120
        End With

        Dim Formato2 As New DataGridViewTextBoxColumn
        With Formato2
            .HeaderText = "NomeFile"
            .Width = 50
        End With

        Dim VisOriginale2 As New DataGridViewButtonColumn
        VisOriginale2.Text = "Originale"
        With VisOriginale2
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .UseColumnTextForButtonValue = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 75
        End With

        Dim VisCompatta2 As New DataGridViewButtonColumn
        VisCompatta2.Text = "Compatta"
        With VisCompatta2
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .UseColumnTextForButtonValue = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 75
        End With

        Dim VisNuovo2 As New DataGridViewButtonColumn
        ' The only caption that differs from Griglia's column 13, which reads Archiv. ▼.
        VisNuovo2.Text = "Nuovo ▲"
        With VisNuovo2
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .UseColumnTextForButtonValue = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 75
        End With

        Dim CheckImporta2 As New DataGridViewCheckBoxColumn
        With CheckImporta2
            .HeaderText = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 40
        End With

        Dim ComboImporta2 As New DataGridViewButtonColumn
        ComboImporta2.Text = "Importa »"
        With ComboImporta2
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Bold)
            .UseColumnTextForButtonValue = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 90
        End With

        Dim Dettagli2 As New DataGridViewButtonColumn
        Dettagli2.Text = "Dettagli ..."
        With Dettagli2
            .DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            .UseColumnTextForButtonValue = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 80
        End With

        Griglia2.Columns.Insert(0, DataSdi2)
        Griglia2.Columns.Insert(1, IdSdi2)
        Griglia2.Columns.Insert(2, NomeDocumento2)
        Griglia2.Columns.Insert(3, ColDocumento2)
        Griglia2.Columns.Insert(4, Canale2)
        Griglia2.Columns.Insert(5, IdDestinatario2)
        Griglia2.Columns.Insert(6, RagioneSocMittente2)
        Griglia2.Columns.Insert(7, NomeMittente2)
        Griglia2.Columns.Insert(8, Colspazio2)
        Griglia2.Columns.Insert(9, Esito2)
        Griglia2.Columns.Insert(10, Formato2)
        Griglia2.Columns.Insert(11, VisOriginale2)
        Griglia2.Columns.Insert(12, VisCompatta2)
        Griglia2.Columns.Insert(13, VisNuovo2)
        Griglia2.Columns.Insert(14, CheckImporta2)
        Griglia2.Columns.Insert(15, ComboImporta2)
        Griglia2.Columns.Insert(16, Dettagli2)

        ' The hidden indexes match Griglia exactly, so both grids show the same nine columns.
        Griglia2.Columns.Item(1).Visible = False
        Griglia2.Columns.Item(2).Visible = False
        Griglia2.Columns.Item(3).Visible = False
        Griglia2.Columns.Item(4).Visible = False
        Griglia2.Columns.Item(5).Visible = False
        Griglia2.Columns.Item(8).Visible = False
        Griglia2.Columns.Item(9).Visible = False
        Griglia2.Columns.Item(10).Visible = False

        ' Unlike Griglia, index 0 is also made NotSortable. For i = 0 the Or test is true, and for
        ' 1 to 7 both parts are false, so of the visible columns only Mittente and Documento sort
        ' on header click in Griglia2.
        For i As Integer = 0 To Griglia2.ColumnCount - 1
            If i = 0 Or i > 7 Then
                Griglia2.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            End If
        Next

        Griglia2.Visible = True


    End Sub

    ''' <summary>
    ''' Builds the filter SQL and its positional parameter list together, runs them through an
    ''' OleDbDataAdapter on ConnessioneDBFE, then binds the result to 17 named columns of
    ''' GrigliaTemp.
    ''' </summary>
    Public Sub AggiornaGrigliaTemp()

        ' This is the same unbind-then-clear reset as the display grids, without Rows.Clear;
        ' DataSource must be Nothing before RowCount and ColumnCount can be set.
        GrigliaTemp.DataSource = Nothing
        GrigliaTemp.RowCount = 1
        GrigliaTemp.CurrentCell = Nothing
        GrigliaTemp.ColumnCount = 0
        GrigliaTemp.Refresh()
        ' With automatic generation off, only the 17 columns added below appear even though the
        ' query selects every field; fields with no matching DataPropertyName are loaded into the
        ' DataSet but not shown.
        GrigliaTemp.AutoGenerateColumns = False

        ' When no database file exists at g_PercorsoDBFE, the user is warned and the form is asked
        ' to close.
        If Not File.Exists(g_PercorsoDBFE) = True Then
            MsgBox("Errore imprevisto! Si consiglia di chiudere BelneNix ed eseguire un'ottimizzazione del database.", MsgBoxStyle.Exclamation)
            Me.Close()
        End If

        ' OleDb binds ? placeholders by position, not by parameter name, so each Add must follow
        ' the order in which its ? is appended to Condizione; the names given are only labels.
        Dim Parametri As New List(Of OleDbParameter)
        Dim Condizione As String = "Select * From TabellaFERicevute WHERE CodiceUtente2C = ? "
        ' Every query is limited to rows whose CodiceUtente2C equals g_CodiceClientezalvoVo, and
        ' this value is always the first parameter.
        Parametri.Add(New OleDbParameter("CodiceUtente2C", g_CodiceClientezalvoVo))

        ' An empty Mittente box adds no name filter. Otherwise the same text, wrapped in %, is
        ' matched as a substring of either RagioneSociale or PartitaIva; typing 123, for example,
        ' matches a PartitaIva that contains 123 anywhere.
        If Not Mittente.Text = "" Then
            Condizione &= " and (RagioneSociale like ? or PartitaIva like ?)"
            Parametri.Add(New OleDbParameter("RagioneSociale", "%" & Mittente.Text & "%"))
            Parametri.Add(New OleDbParameter("PartitaIva", "%" & Mittente.Text & "%"))

        End If

        ' DataFattura chooses the field the Dal/Al range applies to: checked filters and sorts by
        ' DataDocumento, unchecked by DataSdi. The three If tests exclude one another, so at most
        ' one adds a range; when neither box holds a date that IsDateCris accepts, no date filter
        ' is added but the ORDER BY still is.
        If DataFattura.Checked = True Then
            If FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = True Then
                ' Both bounds are inclusive, and the Not isnull clause drops rows with no
                ' DataDocumento. Worked case: Mittente empty with Dal and Al both valid gives
                ' three ? marks in the order code, Dal, Al, matching the three parameters added.
                Condizione &= " and DataDocumento >= datevalue( ?) " & " and DataDocumento <= datevalue( ?) " & " and Not isnull(DataDocumento) "
                Parametri.Add(New OleDbParameter("Dal", Dal.Text))
                Parametri.Add(New OleDbParameter("Al", Al.Text))
            End If

            ' A start date alone gives an open-ended range from Dal onward.
            If FunzioniGenerali.IsDateCris(Dal.Text) = True And Not FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and DataDocumento >= datevalue( ?) " & " and Not isnull(DataDocumento) "
                Parametri.Add(New OleDbParameter("Dal", Dal.Text))
            End If

            ' An end date alone gives every document up to and including Al.
            If Not FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and DataDocumento <= datevalue( ?) " & "and Not isnull(DataDocumento) "
                Parametri.Add(New OleDbParameter("Al", Al.Text))
            End If

            ' Newest documents come first; the ORDER BY is appended after all WHERE clauses so it
            ' stays at the end of the statement.
            Condizione &= " ORDER BY DataDocumento DESC "

        Else

            ' DataSdi also goes through datevalue, so only its date part is compared and a record
            ' on the Al day is kept even if it carries a time. Unlike the DataDocumento branch,
            ' rows with no DataSdi are not filtered out explicitly.
            If FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and datevalue(DataSdi) >= datevalue(?) " & " and datevalue(DataSdi) <= datevalue( ?) "
                Parametri.Add(New OleDbParameter("Dal", Dal.Text))
                Parametri.Add(New OleDbParameter("Al", Al.Text))
            End If

            If FunzioniGenerali.IsDateCris(Dal.Text) = True And Not FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and datevalue(DataSdi) >= datevalue( ?) "
                Parametri.Add(New OleDbParameter("Dal", Dal.Text))
            End If

            If Not FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and datevalue(DataSdi) <= datevalue( ?) "
                Parametri.Add(New OleDbParameter("Al", Al.Text))
            End If

            ' Newest SDI dates come first.
            Condizione &= " ORDER BY DataSdi DESC "

        End If

        Try
            ' Creo un comando per prelevare delle informazioni dal database 
            Dim Dati As New DataSet
            ' Fill opens ConnessioneDBFE itself if it is closed and closes it again afterwards.
            Dim Da As New OleDbDataAdapter(Condizione, ConnessioneDBFE)
            Da.SelectCommand.Parameters.AddRange(Parametri.ToArray())
            ' Rows go into a DataSet table named TabellaFERicevute, the name read back when
            ' binding below.
            Da.Fill(Dati, "TabellaFERicevute")

            ' DataPropertyName binds each column to the field of the same name, and Name lets
            ' cells be read as Cells("Indice") and so on, not only by index.
            Dim Indice As New DataGridViewTextBoxColumn
            With Indice
                .DataPropertyName = "Indice"
                .HeaderText = "Indice"
                .Name = "Indice"
            End With

            Dim CodiceUtente2C As New DataGridViewTextBoxColumn
            With CodiceUtente2C
                .DataPropertyName = "CodiceUtente2C"
                .HeaderText = "CodiceUtente2C"
                .Name = "CodiceUtente2C"
            End With

            Dim IdSdi As New DataGridViewTextBoxColumn
            With IdSdi
                .DataPropertyName = "IdSdi"
                .HeaderText = "IdSdi"
                .Name = "IdSdi"
            End With

            Dim DataSdi As New DataGridViewTextBoxColumn
            With DataSdi
                .DataPropertyName = "DataSdi"
                .HeaderText = "DataSdi"
                .Name = "DataSdi"
            End With

            Dim PartitaIva As New DataGridViewTextBoxColumn
            With PartitaIva
                .DataPropertyName = "PartitaIva"
                .HeaderText = "PartitaIva"
                .Name = "PartitaIva"
            End With

            Dim RagioneSociale As New DataGridViewTextBoxColumn
            With RagioneSociale
                .DataPropertyName = "RagioneSociale"
                .HeaderText = "RagioneSociale"
                .Name = "RagioneSociale"
            End With

            Dim Stato As New DataGridViewTextBoxColumn
            With Stato
                .DataPropertyName = "Stato"
                .HeaderText = "Stato"
                .Name = "Stato"
            End With

            Dim NumeroDocumento As New DataGridViewTextBoxColumn
            With NumeroDocumento
                .DataPropertyName = "NumeroDocumento"
                .HeaderText = "NumeroDocumento"
                .Name = "NumeroDocumento"
            End With

            Dim DataDocumento As New DataGridViewTextBoxColumn
            With DataDocumento
                .DataPropertyName = "DataDocumento"
                .HeaderText = "DataDocumento"
                .Name = "DataDocumento"
            End With

            Dim TipoDocumento As New DataGridViewTextBoxColumn
            With TipoDocumento
                .DataPropertyName = "TipoDocumento"
                .HeaderText = "TipoDocumento"
                .Name = "TipoDocumento"
            End With

            Dim IdDocumento As New DataGridViewTextBoxColumn
            With IdDocumento
                .DataPropertyName = "IdDocumento"
                .HeaderText = "IdDocumento"
                .Name = "IdDocumento"
            End With

            Dim Formato As New DataGridViewTextBoxColumn
            With Formato
                .DataPropertyName = "Formato"
                .HeaderText = "Formato"
                .Name = "Formato"
            End With

            Dim CanaleSdi As New DataGridViewTextBoxColumn
            With CanaleSdi
                .DataPropertyName = "CanaleSdi"
                .HeaderText = "CanaleSdi"
                .Name = "CanaleSdi"
            End With

            Dim CodiceUfficio As New DataGridViewTextBoxColumn
            With CodiceUfficio
                .DataPropertyName = "CodiceUfficio"
                .HeaderText = "CodiceUfficio"
                .Name = "CodiceUfficio"
            End With

            Dim CodiceFiscaleMittente As New DataGridViewTextBoxColumn
            With CodiceFiscaleMittente
                .DataPropertyName = "CodiceFiscaleMittente"
                .HeaderText = "CodiceFiscaleMittente"
                .Name = "CodiceFiscaleMittente"
            End With

            Dim StatoEsiti As New DataGridViewTextBoxColumn
            With StatoEsiti
                .DataPropertyName = "StatoEsiti"
                .HeaderText = "StatoEsiti"
                .Name = "StatoEsiti"
            End With

            Dim NomeFile As New DataGridViewTextBoxColumn
            With NomeFile
                .DataPropertyName = "NomeFile"
                .HeaderText = "NomeFile"
                .Name = "NomeFile"
            End With

            ' The insert order fixes the column order 0 to 16; the binding itself depends on
            ' DataPropertyName, not on position.
            GrigliaTemp.Columns.Insert(0, Indice)
            GrigliaTemp.Columns.Insert(1, CodiceUtente2C)
            GrigliaTemp.Columns.Insert(2, IdSdi)
            GrigliaTemp.Columns.Insert(3, DataSdi)
            GrigliaTemp.Columns.Insert(4, PartitaIva)
            GrigliaTemp.Columns.Insert(5, RagioneSociale)
            GrigliaTemp.Columns.Insert(6, Stato)
            GrigliaTemp.Columns.Insert(7, NumeroDocumento)
            GrigliaTemp.Columns.Insert(8, DataDocumento)
            GrigliaTemp.Columns.Insert(9, TipoDocumento)
            GrigliaTemp.Columns.Insert(10, IdDocumento)
            GrigliaTemp.Columns.Insert(11, Formato)
            GrigliaTemp.Columns.Insert(12, CanaleSdi)
            GrigliaTemp.Columns.Insert(13, CodiceUfficio)
            GrigliaTemp.Columns.Insert(14, CodiceFiscaleMittente)
            GrigliaTemp.Columns.Insert(15, StatoEsiti)
            GrigliaTemp.Columns.Insert(16, NomeFile)

            ' The grid is bound to the table's DefaultView, whose rows arrive in the order set by
            ' the ORDER BY clause.
            GrigliaTemp.DataSource = Dati.Tables("TabellaFERicevute").DefaultView
        Catch ex As Exception
            ' Any failure while querying or building columns is only shown to the user; DataSource
            ' is set only as the last step, so after an error the grid stays unbound.
            MessageBox.Show(ex.Message)
        Finally
        End Try
        ' This runs whether or not the load succeeded, so no row starts out selected.
        GrigliaTemp.ClearSelection()

    End Sub

    ''' <summary>
    ''' Loads TabellaFattureElettroniche through the MySQL connection ConnessioneDB into
    ''' GrigliaTemp2, with no filter taken from the form; only Indice, IdSdi and Stato are shown,
    ''' because automatic column generation is off.
    ''' </summary>
    Public Sub AggiornaGrigliaTemp2()

        GrigliaTemp2.DataSource = Nothing
        GrigliaTemp2.RowCount = 1
        GrigliaTemp2.CurrentCell = Nothing
        GrigliaTemp2.ColumnCount = 0
        GrigliaTemp2.Refresh()
        GrigliaTemp2.AutoGenerateColumns = False

        ' Indice > 0 excludes rows whose Indice is zero, negative or NULL, since a comparison with
        ' NULL is never true in SQL.
        Dim Condizione As String = "Select * From TabellaFattureElettroniche Where Indice > 0 "

        Try
            ' Creo un comando per prelevare delle informazioni dal database 
            Dim Dati As New DataSet
            ' No parameters are added, because the statement is fixed text.
            Dim Da As New MySqlDataAdapter(Condizione, ConnessioneDB)

            Da.Fill(Dati, "TabellaFattureElettroniche")

            Dim Indice As New DataGridViewTextBoxColumn
            With Indice
                .DataPropertyName = "Indice"
                .HeaderText = "Indice"
                .Name = "Indice"
            End With

            Dim IdSdi As New DataGridViewTextBoxColumn
            With IdSdi
                .DataPropertyName = "IdSdi"
                .HeaderText = "IdSdi"
                .Name = "IdSdi"
            End With

            Dim Stato As New DataGridViewTextBoxColumn
            With Stato
                .DataPropertyName = "Stato"
                .HeaderText = "Stato"
                .Name = "Stato"
            End With

            GrigliaTemp2.Columns.Insert(0, Indice)
            GrigliaTemp2.Columns.Insert(1, IdSdi)
            GrigliaTemp2.Columns.Insert(2, Stato)

            ' Only the three declared columns show, although every field of each row is held in
            ' the bound view.
            GrigliaTemp2.DataSource = Dati.Tables("TabellaFattureElettroniche").DefaultView
        Catch ex As Exception
            ' Errors are reported as in AggiornaGrigliaTemp, but no ClearSelection follows here.
            MessageBox.Show(ex.Message)
        Finally
        End Try

    End Sub

End Class
