' Rebuilds the form's grid Griglia to show one record of TabellaDocumenti, picked by the numeric
' value of F_Documenti.Indice.Text and read through the shared ConnessioneDB connection. Two
' variants share the same steps: reset the grid, fill a DataSet with the record, insert a fixed
' set of text columns bound by DataPropertyName, then bind the table's DefaultView. One variant
' shows the holder fields and the other shows the destination fields. Both replace whatever
' columns were there before, so either can be called again at any time to switch the view. Any
' failure in loading or binding is reported in a message box.
Imports MySql.Data.MySqlClient
Imports System
Imports System.data
Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the holder fields of the current document, in order: code, business name, surname,
    ''' name, address, postal code, town, province and Altro.
    ''' </summary>
    Public Sub AggiornaGrigliaIntestatarioDocumento()

        ' The data source must be cleared first, because RowCount and ColumnCount cannot be set on
        ' a data-bound DataGridView and would throw.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        ' The current cell is dropped before the columns are removed, so the grid is not left
        ' pointing at a cell that is being deleted.
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        ' This must be False before DataSource is set below; otherwise every field returned by
        ' "Select *" would also get its own column.
        Griglia.AutoGenerateColumns = False
        Dim FiltraImporti As String = ""
        ' Val reads the leading number in the text, so an empty or non-numeric Indice gives 0.
        ' Text such as "12abc" gives 12.
        Dim SQLGridDocumenti As String = "Select * FROM TabellaDocumenti where Indice = " & Val(F_Documenti.Indice.Text)

        Try

            Dim InserisciColonnaCodAnagrafica As DataGridViewTextBoxColumn
            Dim InserisciColonnaCognome As DataGridViewTextBoxColumn
            Dim InserisciColonnaNome As DataGridViewTextBoxColumn
            Dim InserisciColonnaIndirizzo As DataGridViewTextBoxColumn
            Dim InserisciColonnaCap As DataGridViewTextBoxColumn
            Dim InserisciColonnaComune As DataGridViewTextBoxColumn
            Dim InserisciColonnaProvincia As DataGridViewTextBoxColumn
            Dim InserisciColonnaNomeAnagrafica As DataGridViewTextBoxColumn
            Dim InserisciColonnaVettore As DataGridViewTextBoxColumn

            Dim dataSetDocumenti As New DataSet

            Dim DatAdapterGridDocumenti As New MySqlDataAdapter(SQLGridDocumenti, ConnessioneDB)

            ' Fill opens and closes the connection itself when it is closed. If no record matches,
            ' the table is still created with zero rows, and the grid then shows headers only.
            DatAdapterGridDocumenti.Fill(dataSetDocumenti, "TabellaDocumenti")

            InserisciColonnaCodAnagrafica = New DataGridViewTextBoxColumn
            InserisciColonnaCodAnagrafica.DataPropertyName = "CodiceAnagrafica"
            InserisciColonnaCodAnagrafica.HeaderText = "CodiceAnagrafica"
            InserisciColonnaCodAnagrafica.Name = "CodiceAnagrafica"


            InserisciColonnaNomeAnagrafica = New DataGridViewTextBoxColumn
            InserisciColonnaNomeAnagrafica.DataPropertyName = "RagioneSociale"
            InserisciColonnaNomeAnagrafica.HeaderText = "RagioneSociale"
            InserisciColonnaNomeAnagrafica.Name = "RagioneSociale"

            InserisciColonnaCognome = New DataGridViewTextBoxColumn
            InserisciColonnaCognome.DataPropertyName = "Cognome"
            InserisciColonnaCognome.HeaderText = "Cognome"
            InserisciColonnaCognome.Name = "Cognome"

            InserisciColonnaNome = New DataGridViewTextBoxColumn
            InserisciColonnaNome.DataPropertyName = "Nome"
            InserisciColonnaNome.HeaderText = "Nome"
            InserisciColonnaNome.Name = "Nome"

            InserisciColonnaIndirizzo = New DataGridViewTextBoxColumn
            InserisciColonnaIndirizzo.DataPropertyName = "Indirizzo"
            InserisciColonnaIndirizzo.HeaderText = "Indirizzo"
            InserisciColonnaIndirizzo.Name = "Indirizzo"

            InserisciColonnaCap = New DataGridViewTextBoxColumn
            InserisciColonnaCap.DataPropertyName = "Cap"
            InserisciColonnaCap.HeaderText = "Cap"
            InserisciColonnaCap.Name = "Cap"
            InserisciColonnaComune = New DataGridViewTextBoxColumn
            InserisciColonnaComune.DataPropertyName = "Comune"
            InserisciColonnaComune.HeaderText = "Comune"
            InserisciColonnaComune.Name = "Comune"

            InserisciColonnaProvincia = New DataGridViewTextBoxColumn
            InserisciColonnaProvincia.DataPropertyName = "Provincia"
            InserisciColonnaProvincia.HeaderText = "Pr"
            InserisciColonnaProvincia.Name = "Provincia"

            InserisciColonnaVettore = New DataGridViewTextBoxColumn
            InserisciColonnaVettore.DataPropertyName = "Altro"
            InserisciColonnaVettore.HeaderText = "Altro"
            InserisciColonnaVettore.Name = "Altro"


            ' The insert indexes set the display order. Each DataPropertyName must match a field
            ' name in TabellaDocumenti for its cells to be filled.
            Griglia.Columns.Insert(0, InserisciColonnaCodAnagrafica)
            Griglia.Columns.Insert(1, InserisciColonnaNomeAnagrafica)
            Griglia.Columns.Insert(2, InserisciColonnaCognome)
            Griglia.Columns.Insert(3, InserisciColonnaNome)
            Griglia.Columns.Insert(4, InserisciColonnaIndirizzo)
            Griglia.Columns.Insert(5, InserisciColonnaCap)
            Griglia.Columns.Insert(6, InserisciColonnaComune)
            Griglia.Columns.Insert(7, InserisciColonnaProvincia)
            Griglia.Columns.Insert(8, InserisciColonnaVettore)

            ' The table is looked up by the same name that was passed to Fill. Binding its
            ' DefaultView lets the grid sort on header clicks without another query.
            Griglia.DataSource = dataSetDocumenti.Tables("TabellaDocumenti").DefaultView
        Catch ex As Exception

            ' After an error the grid keeps the columns that were inserted so far but has no data
            ' source.
            MessageBox.Show(ex.Message)
        Finally


        End Try
        ' This runs whether the load succeeded or failed, so no row is shown as selected when the
        ' grid first appears.
        Griglia.ClearSelection()


    End Sub
    ''' <summary>
    ''' Shows the destination fields of the current document, in order: business name, address,
    ''' postal code, town, province, state, telephone and notes. Every bound field name ends in
    ''' "Destinazione".
    ''' </summary>
    Public Sub AggiornaGrigliaDestinazioneDocumento()

        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Griglia.AutoGenerateColumns = False
        Dim FiltraImporti As String = ""
        ' This is the same single-record query as the holder view, so both views read the same
        ' document row and differ only in the columns they bind.
        Dim SQLGridDocumenti As String = "Select * FROM TabellaDocumenti where Indice = " & Val(F_Documenti.Indice.Text)

        Try

            Dim InserisciColonnaIndirizzo As DataGridViewTextBoxColumn
            Dim InserisciColonnaCap As DataGridViewTextBoxColumn
            Dim InserisciColonnaComune As DataGridViewTextBoxColumn
            Dim InserisciColonnaProvincia As DataGridViewTextBoxColumn
            Dim InserisciColonnaNomeAnagrafica As DataGridViewTextBoxColumn
            Dim InserisciColonnaStato As DataGridViewTextBoxColumn
            Dim InserisciColonnaTelefono As DataGridViewTextBoxColumn
            Dim InserisciColonnaNote As DataGridViewTextBoxColumn

            Dim dataSetDocumenti As New DataSet

            Dim DatAdapterGridDocumenti As New MySqlDataAdapter(SQLGridDocumenti, ConnessioneDB)

            DatAdapterGridDocumenti.Fill(dataSetDocumenti, "TabellaDocumenti")


            ' Unlike the holder view, there is no code column here. The business name is inserted
            ' first, at index 0.
            InserisciColonnaNomeAnagrafica = New DataGridViewTextBoxColumn
            InserisciColonnaNomeAnagrafica.DataPropertyName = "RagioneSocialeDestinazione"
            InserisciColonnaNomeAnagrafica.HeaderText = "RagioneSocialeDestinazione"
            InserisciColonnaNomeAnagrafica.Name = "RagioneSocialeDestinazione"


            InserisciColonnaIndirizzo = New DataGridViewTextBoxColumn
            InserisciColonnaIndirizzo.DataPropertyName = "IndirizzoDestinazione"
            InserisciColonnaIndirizzo.HeaderText = "IndirizzoDestinazione"
            InserisciColonnaIndirizzo.Name = "IndirizzoDestinazione"

            InserisciColonnaCap = New DataGridViewTextBoxColumn
            InserisciColonnaCap.DataPropertyName = "CapDestinazione"
            InserisciColonnaCap.HeaderText = "CapDestinazione"
            InserisciColonnaCap.Name = "CapDestinazione"

            InserisciColonnaComune = New DataGridViewTextBoxColumn
            InserisciColonnaComune.DataPropertyName = "ComuneDestinazione"
            InserisciColonnaComune.HeaderText = "ComuneDestinazione"
            InserisciColonnaComune.Name = "ComuneDestinazione"

            InserisciColonnaProvincia = New DataGridViewTextBoxColumn
            InserisciColonnaProvincia.DataPropertyName = "ProvinciaDestinazione"
            InserisciColonnaProvincia.HeaderText = "ProvinciaDestinazione"
            InserisciColonnaProvincia.Name = "ProvinciaDestinazione"

            InserisciColonnaStato = New DataGridViewTextBoxColumn
            InserisciColonnaStato.DataPropertyName = "StatoDestinazione"
            InserisciColonnaStato.HeaderText = "StatoDestinazione"
            InserisciColonnaStato.Name = "StatoDestinazione"

            InserisciColonnaTelefono = New DataGridViewTextBoxColumn
            InserisciColonnaTelefono.DataPropertyName = "TelefonoDestinazione"
            InserisciColonnaTelefono.HeaderText = "TelefonoDestinazione"
            InserisciColonnaTelefono.Name = "TelefonoDestinazione"

            InserisciColonnaNote = New DataGridViewTextBoxColumn
            InserisciColonnaNote.DataPropertyName = "NoteDestinazione"
            InserisciColonnaNote.HeaderText = "NoteDestinazione"
            InserisciColonnaNote.Name = "NoteDestinazione"

            ' Eight columns are inserted at indexes 0 to 7. Because the grid was emptied above,
            ' these indexes are also their final positions.
            Griglia.Columns.Insert(0, InserisciColonnaNomeAnagrafica)
            Griglia.Columns.Insert(1, InserisciColonnaIndirizzo)
            Griglia.Columns.Insert(2, InserisciColonnaCap)
            Griglia.Columns.Insert(3, InserisciColonnaComune)
            Griglia.Columns.Insert(4, InserisciColonnaProvincia)
            Griglia.Columns.Insert(5, InserisciColonnaStato)
            Griglia.Columns.Insert(6, InserisciColonnaTelefono)
            Griglia.Columns.Insert(7, InserisciColonnaNote)

            ' The grid shows only the eight inserted columns, since automatic column generation
            ' was switched off before this binding.
            Griglia.DataSource = dataSetDocumenti.Tables("TabellaDocumenti").DefaultView
        Catch ex As Exception

            MessageBox.Show(ex.Message)
        Finally


        End Try
        ' This runs after both success and error, so the grid opens with no highlighted row.
        Griglia.ClearSelection()


    End Sub

End Class
