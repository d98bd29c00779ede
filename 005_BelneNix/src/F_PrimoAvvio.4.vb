' Sets up the column layouts of two grids on this form, one listing recent documents and one
' listing vehicle deadlines, and fills an info grid. Each layout routine first checks whether its
' grid already has columns and stops if so, which makes repeated calls harmless. Each routine
' hides its grid, builds and inserts its columns at fixed positions, hides column 0, turns off
' sorting on every column, then shows the grid again. The column positions are set by the Insert
' indices, so adding or removing a column shifts every column after it.
Imports System.Drawing.Printing
Imports BelneNix.DichiarazioniGenerali
Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

#Region "Routine"

    ''' <summary>
    ''' Builds the ten-column layout of the recent-documents grid: a hidden index, eight text
    ''' columns and an "Apri" button column at position 9.
    ''' </summary>
    Public Sub DimensionaGrigliaUltimiDocumenti()
        ' A grid that already has columns has been laid out before; without this check a second
        ' call would append another ten columns.
        If GrigliaUltimiDocumenti.ColumnCount > 0 Then Exit Sub
        ' Hiding the grid while columns are added avoids repainting it after each insert; it is
        ' shown again once the layout is complete.
        GrigliaUltimiDocumenti.Visible = False

        ' Sets no width or font, so this column uses the grid defaults; it is hidden once inserted
        ' at position 0.
        Dim colonnaIndice As New DataGridViewTextBoxColumn
        With colonnaIndice
            .DataPropertyName = ""
            .HeaderText = "Indice"
            .Name = ""
        End With

        Dim colonnaCodice As New DataGridViewTextBoxColumn
        With colonnaCodice
            .DataPropertyName = ""
            .HeaderText = "Codice"
            .Name = ""
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .Width = 60
        End With

        Dim colonnaTipo As New DataGridViewTextBoxColumn
        With colonnaTipo
            .DataPropertyName = ""
            .HeaderText = "Tipo"
            .Name = ""
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .Width = 200
        End With

        Dim colonnaNumero As New DataGridViewTextBoxColumn
        With colonnaNumero
            .DataPropertyName = ""
            .HeaderText = "N°"
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .Width = 50
        End With

        Dim colonnaSezionale As New DataGridViewTextBoxColumn
        With colonnaSezionale
            .DataPropertyName = ""
            .HeaderText = "S."
            .Name = ""
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .Width = 40
        End With

        Dim colonnaData As New DataGridViewTextBoxColumn
        With colonnaData
            .DataPropertyName = ""
            .HeaderText = "Data"
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .Width = 80
        End With

        ' Fill gives this column whatever width is left after the fixed ones:
        ' 60+200+50+40+80+95+60+40 = 625 pixels go to the other visible columns, and the rest goes
        ' to Ragione Sociale.
        Dim colonnaDescrizione As New DataGridViewTextBoxColumn
        With colonnaDescrizione
            .DataPropertyName = ""
            .HeaderText = "Ragione Sociale"
            .Name = ""
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With


        Dim colonnaImporto As New DataGridViewTextBoxColumn
        With colonnaImporto
            .DataPropertyName = ""
            .HeaderText = "Importo"
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The shared currency format string takes effect only when the cell value is a
            ' formattable number; a value held as text is shown unchanged.
            .DefaultCellStyle.Format = g_FormatoValuta
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .Width = 95
        End With

        Dim colonnaFatturaElettronica As New DataGridViewTextBoxColumn
        With colonnaFatturaElettronica
            .DataPropertyName = ""
            .HeaderText = "FE"
            .Name = ""
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .Width = 60
        End With


        ' With UseColumnTextForButtonValue set to True, every row's button shows "Apri" whatever
        ' value its cell holds.
        Dim colonnaApridoc As New DataGridViewButtonColumn
        With colonnaApridoc
            .Text = "Apri"
            .DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 40
        End With

        ' Each index equals the current column count, so the columns land in the listed order at
        ' positions 0 to 9.
        GrigliaUltimiDocumenti.Columns.Insert(0, colonnaIndice)
        GrigliaUltimiDocumenti.Columns.Insert(1, colonnaCodice)
        GrigliaUltimiDocumenti.Columns.Insert(2, colonnaTipo)
        GrigliaUltimiDocumenti.Columns.Insert(3, colonnaNumero)
        GrigliaUltimiDocumenti.Columns.Insert(4, colonnaSezionale)
        GrigliaUltimiDocumenti.Columns.Insert(5, colonnaData)
        GrigliaUltimiDocumenti.Columns.Insert(6, colonnaDescrizione)
        GrigliaUltimiDocumenti.Columns.Insert(7, colonnaImporto)
        GrigliaUltimiDocumenti.Columns.Insert(8, colonnaFatturaElettronica)
        GrigliaUltimiDocumenti.Columns.Insert(9, colonnaApridoc)

        ' The index column stays in the grid with its values but is not displayed.
        GrigliaUltimiDocumenti.Columns(0).Visible = False

        ' Sorting is turned off on every column, so clicking a header does not reorder rows and
        ' they stay in the order they were added.
        For I = 0 To GrigliaUltimiDocumenti.ColumnCount - 1
            GrigliaUltimiDocumenti.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next I

        GrigliaUltimiDocumenti.Visible = True
        ' Clears the selection so no row is highlighted when the grid first appears.
        GrigliaUltimiDocumenti.ClearSelection()

    End Sub

    ''' <summary>
    ''' Lays out the six-column vehicle-deadlines grid and uses the same guard against adding
    ''' columns twice.
    ''' </summary>
    Public Sub DimensionaGrigliaScadenzeAutomezziAziendali()
        If GrigliaScadenzeAutomezziAziendali.ColumnCount > 0 Then Exit Sub
        GrigliaScadenzeAutomezziAziendali.Visible = False

        ' This hidden column is narrowed to its minimum width and, unlike the columns after it,
        ' has no data property or name set.
        Dim colonnaHiddenIndiceAutomezzo As New DataGridViewTextBoxColumn
        With colonnaHiddenIndiceAutomezzo
            .HeaderText = "IndiceAutomezzo"
            .Width = .MinimumWidth
        End With

        Dim colonnaScadenzaHidden As New DataGridViewTextBoxColumn
        With colonnaScadenzaHidden
            .DataPropertyName = ""
            .HeaderText = "Scadenza"
            .Name = ""
            ' The deadline column is the only one in this grid that uses a bold font.
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            .Width = 150
        End With

        Dim colonnaTipoScadenza As New DataGridViewTextBoxColumn
        With colonnaTipoScadenza
            .DataPropertyName = ""
            .HeaderText = "Tipo"
            .Name = ""
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .Width = 120
        End With

        Dim colonnaAutomezzo As New DataGridViewTextBoxColumn
        With colonnaAutomezzo
            .HeaderText = "Automezzo"
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            ' Automezzo fills the space left after the fixed widths of Scadenza, Tipo, Targa and
            ' the button column, which add up to 150+120+120+40 = 430 pixels.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        Dim colonnaTargaAutomezzo As New DataGridViewTextBoxColumn
        With colonnaTargaAutomezzo
            .DataPropertyName = ""
            .HeaderText = "Targa"
            .Name = ""
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .Width = 120
        End With

        Dim colonnaApridoc As New DataGridViewButtonColumn
        With colonnaApridoc
            .Text = "Apri"
            .DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 40
        End With

        GrigliaScadenzeAutomezziAziendali.Columns.Insert(0, colonnaHiddenIndiceAutomezzo)
        GrigliaScadenzeAutomezziAziendali.Columns.Insert(1, colonnaScadenzaHidden)
        GrigliaScadenzeAutomezziAziendali.Columns.Insert(2, colonnaTipoScadenza)
        GrigliaScadenzeAutomezziAziendali.Columns.Insert(3, colonnaAutomezzo)
        GrigliaScadenzeAutomezziAziendali.Columns.Insert(4, colonnaTargaAutomezzo)
        GrigliaScadenzeAutomezziAziendali.Columns.Insert(5, colonnaApridoc)

        ' Position 0 holds the vehicle index column; it is hidden but keeps its cell values.
        GrigliaScadenzeAutomezziAziendali.Columns(0).Visible = False

        ' Sorting is turned off on every column, so rows keep the order they were added in.
        For I = 0 To GrigliaScadenzeAutomezziAziendali.ColumnCount - 1
            GrigliaScadenzeAutomezziAziendali.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next I

        GrigliaScadenzeAutomezziAziendali.Visible = True
    End Sub


    ''' <summary>
    ''' Its only work is to call CompilaGrigliaInfoSoftware, which fills the info grid.
    ''' </summary>
    Public Sub CaricaContenutiGroupBoxInfo()
        CompilaGrigliaInfoSoftware()
    End Sub
#End Region

End Class
