' Keeps the list of reference documents attached to a document and creates missing article records
' from the document lines. The reference grid is built by DimensionaGrigliaRiferimenti and filled
' from TabellaRiferimentiDocumenti. It is edited through the three entry fields together with the
' click, insert and remove handlers. SalvaDocumentiDiRiferimento only appends SQL to the shared
' QueryDaInviareGenericaSalvataggio batch, so nothing reaches the table until that batch is sent.
' All of this code addresses grid cells 0-5 by position, so the grid must be dimensioned before
' rows are loaded or added. CreaAnagraficheArticoli builds one multi-statement command for all new
' codes and then reloads the cached article table.
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

#Region "Documenti di riferimento"

    ''' <summary>
    ''' Six columns: 0 Indice, 1 IndiceDocumentoAssociato, 2 IndiceDocumentoRiferimento (hidden),
    ''' 3 document, 4 number, 5 date. Save, print and the "last reference" logic read cells 3-5.
    ''' The document column is ColumnRiferimentoDocumento, which Resize widens with the form.
    ''' </summary>
    Public Sub DimensionaGrigliaRiferimenti()
        ' Errors from the reset steps are ignored up to On Error GoTo 0, so a grid in any prior
        ' state (bound, with rows, with a current cell) ends with no columns.
        On Error Resume Next
        ' The data source is cleared before RowCount is set, because a DataGridView refuses a
        ' RowCount change while it is data-bound.
        GrigliaRiferimenti.DataSource = Nothing
        GrigliaRiferimenti.RowCount = 0
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaRiferimenti.CurrentCell = Nothing
        GrigliaRiferimenti.ColumnCount = 0
        On Error GoTo 0

        Dim ColIndice As New DataGridViewTextBoxColumn()
        ColIndice.HeaderText = "Indice"
        Dim ColIndiceDocumentoAssociato As New DataGridViewTextBoxColumn()
        ColIndiceDocumentoAssociato.HeaderText = "IndiceDocumentoAssociato"
        Dim ColIndiceDocumentoRiferimento As New DataGridViewTextBoxColumn()
        ColIndiceDocumentoRiferimento.HeaderText = "IndiceDocumentoRiferimento"

        ColumnRiferimentoDocumento.HeaderText = "Documento"
        ColumnRiferimentoDocumento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' At a form width of 1280 the column is 250 pixels wide, and every extra pixel of form
        ' width goes to it: a 1400-wide form gives 370.
        ColumnRiferimentoDocumento.Width = Me.Width - 1280 + 250

        Dim ColNumero As New DataGridViewTextBoxColumn()
        ColNumero.HeaderText = "Numero"
        ColNumero.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColNumero.Width = NumeroDocumentoRiferimento.Width

        Dim ColData As New DataGridViewTextBoxColumn()
        ColData.HeaderText = "Data"
        ColData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The date column takes whatever width is left after the other visible columns.
        ColData.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' Inserting by position fixes the indices 0-5 that load, insert, save and click read by
        ' number; ColumnRiferimentoDocumento is the form's own column and is reused on every call,
        ' not created again.
        GrigliaRiferimenti.Columns.Insert(0, ColIndice)
        GrigliaRiferimenti.Columns.Insert(1, ColIndiceDocumentoAssociato)
        GrigliaRiferimenti.Columns.Insert(2, ColIndiceDocumentoRiferimento)
        GrigliaRiferimenti.Columns.Insert(3, ColumnRiferimentoDocumento)
        GrigliaRiferimenti.Columns.Insert(4, ColNumero)
        GrigliaRiferimenti.Columns.Insert(5, ColData)

        GrigliaRiferimenti.Columns(0).Visible = False
        GrigliaRiferimenti.Columns(1).Visible = False
        GrigliaRiferimenti.Columns(2).Visible = False

        ' With sorting off, the rows keep the order they were loaded or added in, which is also
        ' the order the save writes them.
        For i As Integer = 0 To GrigliaRiferimenti.ColumnCount - 1
            GrigliaRiferimenti.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Loads the references stored with the document, oldest first.
    ''' </summary>
    Public Sub CaricaDocumentiDiRiferimento()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' Rows are sorted by reference date and then by Indice, so references with the same date
        ' keep the order they were stored in.
        GrigliaRiferimenti.RowCount = 0

        g_Comando = "Select * FROM TabellaRiferimentiDocumenti where IndiceDocumentoAssociato = " & Val(Indice.Text) & " order by DataDocumentoRiferimento, Indice "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader()
        Do While Lettore.Read()
            GrigliaRiferimenti.Rows.Add()
            With GrigliaRiferimenti.Rows(GrigliaRiferimenti.RowCount - 1)
                .Cells(0).Value = Lettore("Indice")
                .Cells(1).Value = Lettore("IndiceDocumentoAssociato")
                .Cells(2).Value = Lettore("IndiceDocumentoRiferimento")
                .Cells(3).Value = Lettore("DocumentoRiferimento").ToString
                .Cells(4).Value = Lettore("NumeroDocumentoRiferimento").ToString
                ' A null date leaves cell 5 empty; on the next save that empty cell fails the date
                ' check and is written back as null.
                If Not IsDBNull(Lettore("DataDocumentoRiferimento")) Then .Cells(5).Value = FormatDateTime(CDate(Lettore("DataDocumentoRiferimento")), DateFormat.ShortDate)
            End With
        Loop
        Lettore.Close()

        ' With no row selected, the "clear" button only empties the fields until the user clicks a
        ' reference.
        GrigliaRiferimenti.ClearSelection()
    End Sub

    ''' <summary>
    ''' Adds to the save batch the replacement of the document's references with the grid rows
    ''' (the same DELETE + INSERT pattern as SalvaGrigliaIva).
    ''' </summary>
    Public Sub SalvaDocumentiDiRiferimento()
        ' The DELETE comes before the INSERTs in the same batch, so the grid replaces the stored
        ' references instead of adding to them. Cell 0 is never written, so every row gets a new
        ' Indice from the table.
        QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "DELETE from TabellaRiferimentiDocumenti where IndiceDocumentoAssociato = " & Val(Indice.Text) & "; "

        For k As Integer = 0 To GrigliaRiferimenti.RowCount - 1
            QueryDaInviareGenericaSalvataggio += "INSERT INTO TabellaRiferimentiDocumenti (IndiceDocumentoAssociato, IndiceDocumentoRiferimento, DocumentoRiferimento, NumeroDocumentoRiferimento, DataDocumentoRiferimento) "
            QueryDaInviareGenericaSalvataggio += "VALUES ("
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Val(Indice.Text) & ", "
            ' Typed references carry 0 here; only a transformed document puts the source
            ' document's index in cell 2.
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Val(GrigliaRiferimenti.Rows(k).Cells(2).FormattedValue) & ", "
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInStringa(GrigliaRiferimenti.Rows(k).Cells(3).FormattedValue) & "', "
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInStringa(GrigliaRiferimenti.Rows(k).Cells(4).FormattedValue) & "', "
            ' Dates that were checked on insert or formatted on load are converted for MySQL; any
            ' other text in cell 5 is stored as null.
            If IsDateCris(GrigliaRiferimenti.Rows(k).Cells(5).FormattedValue) Then
                QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInDataPerDBMySQL(DateValue(GrigliaRiferimenti.Rows(k).Cells(5).FormattedValue)) & "'"
            Else
                QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "null"
            End If
            QueryDaInviareGenericaSalvataggio += "); "
        Next
    End Sub

    Public Sub PulisciCampiDocumentiDiRiferimento()
        RiferimentoDocumento.Text = ""
        NumeroDocumentoRiferimento.Text = ""
        DataDocumentoRiferimento.Text = ""
    End Sub

    ''' <summary>
    ''' Adds the reference typed in the three fields (document, number, date) to the grid; also
    ''' called by the XML import with the fields already filled.
    ''' </summary>
    Public Sub InserisciRiferimento_Click(sender As Object, e As EventArgs) Handles InserisciRiferimento.Click
        ' The typed date is normalised first, so the check below and the stored cell both use the
        ' converted text.
        DataDocumentoRiferimento.Text = ConvertiInDataSenzaMsgbox(DataDocumentoRiferimento.Text)
        If Trim(RiferimentoDocumento.Text) = "" Then
            MsgBox("Attenzione inserire il documento di riferimento!", MsgBoxStyle.Critical)
            RiferimentoDocumento.Focus()
            Exit Sub
        End If
        If Not IsDateCris(DataDocumentoRiferimento.Text) Then
            MsgBox("Attenzione inserire correttamente la data del documento di riferimento!", MsgBoxStyle.Critical)
            DataDocumentoRiferimento.Focus()
            Exit Sub
        End If

        GrigliaRiferimenti.Rows.Add()
        With GrigliaRiferimenti.Rows(GrigliaRiferimenti.RowCount - 1)
            ' Cell 0 = 0 marks a row not yet stored and cell 2 = 0 means no linked document; the
            ' number may be left empty, as it is not checked.
            .Cells(0).Value = 0
            .Cells(1).Value = Val(Indice.Text)
            .Cells(2).Value = 0
            .Cells(3).Value = Trim(RiferimentoDocumento.Text)
            .Cells(4).Value = Trim(NumeroDocumentoRiferimento.Text)
            .Cells(5).Value = DataDocumentoRiferimento.Text
        End With
        Modificato = True

        PulisciCampiDocumentiDiRiferimento()
        GrigliaRiferimenti.ClearSelection()
        RiferimentoDocumento.Focus()
    End Sub

    ''' <summary>
    ''' Takes the selected reference out of the document, or with none selected empties the
    ''' entry fields.
    ''' </summary>
    Private Sub PulisciCampiRiferimento_Click(sender As Object, e As EventArgs) Handles PulisciCampiRiferimento.Click
        ' Only the first selected row is removed, and only after confirmation; the table changes
        ' at the next save through the DELETE + INSERT batch.
        If GrigliaRiferimenti.SelectedRows.Count > 0 Then
            If MsgBox("Eliminare il riferimento selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                GrigliaRiferimenti.Rows.RemoveAt(GrigliaRiferimenti.SelectedRows(0).Index)
                Modificato = True
            End If
        End If
        PulisciCampiDocumentiDiRiferimento()
        GrigliaRiferimenti.ClearSelection()
    End Sub

    ''' <summary>
    ''' Enter moves from the document to its number, to its date and on to "»", and is swallowed.
    ''' </summary>
    Private Sub CampiRiferimento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RiferimentoDocumento.KeyPress, NumeroDocumentoRiferimento.KeyPress, DataDocumentoRiferimento.KeyPress
        ' Only Enter (character 13) is handled; every other key reaches the field unchanged.
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        Select Case True
            Case sender Is RiferimentoDocumento : NumeroDocumentoRiferimento.Focus()
            Case sender Is NumeroDocumentoRiferimento : DataDocumentoRiferimento.Focus()
            Case sender Is DataDocumentoRiferimento : InserisciRiferimento.Focus()
        End Select
        ' Marking the key as handled keeps the Enter from reaching the text box itself.
        e.Handled = True
    End Sub

    Private Sub GrigliaRiferimenti_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaRiferimenti.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The hand marks the references, which act on click.
    ''' </summary>
    Private Sub GrigliaRiferimenti_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaRiferimenti.CellMouseMove
        ' RowIndex is -1 on the header row, so the hand shows over data rows only.
        If e.RowIndex >= 0 Then Cursor = Cursors.Hand Else Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The clicked reference shows in the entry fields and stays selected, so that
    ''' PulisciCampiRiferimento takes it out.
    ''' </summary>
    Private Sub GrigliaRiferimenti_Click(sender As Object, e As EventArgs) Handles GrigliaRiferimenti.Click
        ' A click on the header or on empty space leaves nothing selected and changes no field.
        If GrigliaRiferimenti.SelectedRows.Count = 0 Then Exit Sub
        With GrigliaRiferimenti.SelectedRows(0)
            RiferimentoDocumento.Text = .Cells(3).FormattedValue
            NumeroDocumentoRiferimento.Text = .Cells(4).FormattedValue
            DataDocumentoRiferimento.Text = .Cells(5).FormattedValue
        End With
    End Sub

    ''' <summary>
    ''' Which references the print shows is kept for the document type (SettaParametriDocumento
    ''' reads it back); saved on mouse release only.
    ''' </summary>
    Private Sub StampaRiferimenti_MouseUp(sender As Object, e As MouseEventArgs) Handles StampaUltimoRiferimento.MouseUp, StampaTuttiRiferimenti.MouseUp, NonStampareRiferimenti.MouseUp
        ' The keys include the document type code, so each type keeps its own choice;
        ' Boolean.GetHashCode gives 1 for True and 0 for False.
        ScriviVarInteger("F_Documenti_" & CodiceDocumento.Text & "_StampaUltimoRiferimento", StampaUltimoRiferimento.Checked.GetHashCode)
        ScriviVarInteger("F_Documenti_" & CodiceDocumento.Text & "_StampaTuttiRiferimenti", StampaTuttiRiferimenti.Checked.GetHashCode)
        ScriviVarInteger("F_Documenti_" & CodiceDocumento.Text & "_NonStampareRiferimenti", NonStampareRiferimenti.Checked.GetHashCode)
    End Sub

#End Region

#Region "Creazione anagrafiche articoli"

    ''' <summary>
    ''' For a type with "crea automaticamente anagrafica articolo", every line whose code is not
    ''' yet in the archive becomes an active article (description, unit, VAT code and the line's
    ''' net price as purchase price for third-party documents, else as sales list 1), stocked in
    ''' every warehouse. The lines then count as article lines.
    ''' </summary>
    Public Sub CreaAnagraficheArticoli()
        Dim Comando As New MySqlCommand
        Dim Codice As String
        Dim Prezzo As Double
        Dim ValoreIva As Double
        Dim Magazzini As String
        Dim ComandoSQL As String

        ' Backticks are doubled inside the quoted column name. The current warehouse comes first,
        ' and the loop skips empty slots and the current code so that no column is set twice: with
        ' current "1" and configured "1" and "2", the result is `Magazzino1` = 1, `Magazzino2` =
        ' 1.
        Magazzini = "`Magazzino" & Replace(g_CodiceMagazzino, "`", "``") & "` = 1"
        For k As Integer = 1 To 20
            If VMagazzini(k, 1) <> "" And VMagazzini(k, 1) <> g_CodiceMagazzino Then Magazzini &= ", `Magazzino" & Replace(VMagazzini(k, 1), "`", "``") & "` = 1"
        Next

        ComandoSQL = ""
        For i As Integer = 0 To Righe.RowCount - 1
            Codice = Trim(ConvertiInStringa(Righe.Rows(i).Cells(NumColCodice).FormattedValue))
            ' Lines with no code, or with a code already in the archive, are left as they are.
            If Codice = "" OrElse EsistenzaCodice(Righe.Rows(i).Cells(NumColCodice).FormattedValue, "Articolo") Then Continue For
            ' The article flag is set on every line with a new code, also on a repeated code that
            ' gets no second INSERT.
            Righe.Rows(i).Cells(NumColArticolo).Value = 1
            ' A repeated code is found by searching the pending SQL for its VALUES prefix, so the
            ' first line carrying that code provides the description, unit and price.
            If Not ComandoSQL.Contains("VALUES ('" & Codice & "',") Then
                ValoreIva = TrovaValoreCodiceIva(Trim(ConvertiInStringa(Righe.Rows(i).Cells(NumColCodiceIva).FormattedValue)))
                Prezzo = ConvertiInNumeroPerDB(Righe.Rows(i).Cells(NumColPrezzoUnitario).FormattedValue)
                ' Prices that include VAT are brought back to net: 122 with a 22% code becomes 122
                ' / 1.22 = 100.
                If IvaInclusa.Checked Then Prezzo = Prezzo / (1 + ValoreIva / 100)

                ComandoSQL &= "INSERT INTO TabellaArticoli (Codice, Descrizione, UM, CodiceIva, ValoreIva, " & If(DaTerzi.Checked, "PrezzoAcquisto", "PrezzoVendita1") & ", ArticoloAttivo, NonMovimentaMagazzino, Tipologia, InTuttiIMagazzini) VALUES ("
                ComandoSQL &= "'" & Codice & "', "
                ' The description is cut to its first 255 characters.
                ComandoSQL &= "'" & ConvertiInStringa(Mid(ConvertiInStringa(Righe.Rows(i).Cells(NumColDescrizione).FormattedValue), 1, 255)) & "', "
                ComandoSQL &= "'" & ConvertiInStringa(Righe.Rows(i).Cells(NumColUM).FormattedValue) & "', "
                ComandoSQL &= "'" & ConvertiInStringa(Righe.Rows(i).Cells(NumColCodiceIva).FormattedValue) & "', "
                ' Str always writes a dot as the decimal separator, whatever the regional
                ' settings, so the numbers read correctly in the SQL.
                ComandoSQL &= Str(ValoreIva) & ", " & Str(Prezzo) & ", 1, 0, 'Articolo', 1); "
                ' The UPDATE runs after the INSERT in the same batch and sets the warehouse flags
                ' built above on the new code.
                ComandoSQL &= "UPDATE TabellaArticoli SET " & Magazzini & " WHERE Codice = '" & Codice & "'; "
            End If
        Next

        ' All statements go out in one call, and nothing runs when no new code was found.
        ' Afterwards the flag is set and the cached article table is reloaded, so later lookups
        ' see the new codes.
        If ComandoSQL <> "" Then
            Comando.CommandText = ComandoSQL
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
            CreateOModificateSchedeArticoliInDocumento = True
            CaricaDatasetGenericoDiAppoggio("TabellaArticoli")
        End If
    End Sub

#End Region

End Class
