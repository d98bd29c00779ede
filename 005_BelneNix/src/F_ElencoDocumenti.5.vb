' Backs the document list form: it keeps the grid's selected row and the Indice text box in step,
' opens F_Documenti for the chosen document, and saves the grid's sort order to MySQL. It also
' fills the document-type combo boxes from the in-memory DataSetGenericoDiAppoggio and handles the
' filter fields (customer, dates, document number, reference, invoiced status). Nearly every
' filter change ends in AggiornaGriglia. Indice is the shared link: grid events write into it, and
' its TextChanged handler selects the matching row. Values reach other forms only through globals
' such as g_IndiceDocumento and g_DataSelezionata, set before those forms are shown.
Imports MySql.Data.MySqlClient
Imports System.Math


Partial Public Class F_ElencoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emptying Indice raises Indice_TextChanged, which clears the selection too. ClearSelection
    ''' can then raise SelectionChanged, which calls this method again. That second pass changes
    ''' nothing, so the loop stops. Errors from either step are ignored.
    ''' </summary>
    Public Sub PulisciCampiGriglia()


        'PULISCO I CAMPI DELLA GRIGLIA


        On Error Resume Next

        Indice.Text = ""


        Griglia.ClearSelection()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Only empties the fields and does not reload the grid, so callers such as
    ''' ResetRagioneSociale_Click call AggiornaGriglia themselves. Altro is cleared here but never
    ''' filled by CaricaDatiAnagrafica.
    ''' </summary>
    Public Sub PulisciCampiRagioneSociale()

        'PULISCO I CAMPI RAGIONE SOCIALE

        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        PartitaIva.Text = ""
        CodiceFiscale.Text = ""
        Altro.Text = ""

    End Sub

    ''' <summary>
    ''' Also empties NumeroDocumento, so one call resets every date and number filter.
    ''' </summary>
    Public Sub PulisciCampiDate()

        'PULISCO I CAMPI DELLE DATE

        Dal.Text = ""
        Al.Text = ""
        NumeroDocumento.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the displayed text of the current row's first cell into Indice, which in turn raises
    ''' Indice_TextChanged. It reads CurrentRow rather than SelectedRows, so the index comes from
    ''' the focused row.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.Click

        'SCRIVO L'INDICE DELLA GRIGLIA NELLA CASELLA DI TESTO 'INDICE'

        On Error Resume Next

        ' Stops when nothing is selected or the grid has one column or fewer, so there is no index
        ' cell to read.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Opens the chosen document unless F_Documenti is already on screen.
    ''' </summary>
    Private Sub Griglia_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.DoubleClick

        If F_Documenti.Visible = True Then Exit Sub

        ' Val of an empty or non-numeric text is 0, so 0 means no document is chosen.
        If Not Val(Indice.Text) = 0 Then

            Cursor = Cursors.WaitCursor

            ' Scroll position and selected row are kept in globals so the list can be placed back
            ' where it was.
            g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex

            g_RigaSelezionataElencoDocumenti = Griglia.CurrentRow.Index

            ' The globals are set before the Close/Show pair so they are in place when F_Documenti
            ' opens.
            g_IndiceDocumento = Val(Indice.Text)

            F_Documenti.Close()

            F_Documenti.Show()

            Cursor = Cursors.Default

        End If

    End Sub

    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress

        '27 = Esc

        Dim KeyAscii As Int16 = Asc(e.KeyChar)

        ' Esc empties Indice and clears the grid selection.
        If KeyAscii = 27 Then PulisciCampiGriglia()

    End Sub

    Private Sub Griglia_KeyDown(sender As Object, e As KeyEventArgs) Handles Griglia.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter in a DataGridView normally moves to the next row; suppressing it keeps the
            ' current row selected.
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged

        If Griglia.SelectedRows.Count > 0 Then
            ' Reuses the Click handler to copy the index, which ignores both arguments. An empty
            ' selection clears Indice instead.
            Griglia_Click("", AcceptButton)
        Else
            PulisciCampiGriglia()
        End If

    End Sub

    Private Sub Griglia_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick

        PulisciCampiGriglia()

        ' Stores the sort for this form and grid under their control names.
        ' SalvaOrdinamentoGriglia reads the grid's SortedColumn and SortOrder at this point.
        SalvaOrdinamentoGriglia(Name, Griglia.Name, e.ColumnIndex)

    End Sub

    Private Sub Indice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indice.TextChanged

        On Error Resume Next

        ' A zero or non-numeric value means no document, so no row stays selected.
        If Val(Indice.Text) = 0 Then
            Griglia.ClearSelection()
            Exit Sub
        End If


        ' Selects the row whose first cell matches. If none matches, TrovaRowSelezionata returns 0
        ' and the first row is selected. Errors such as an empty grid are swallowed by On Error
        ' Resume Next.
        Griglia.Rows(TrovaRowSelezionata(Val(Indice.Text))).Selected = True

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Linear scan of the first column that returns the first matching row index. For example, with
    ''' IndiceTMP 57 and rows showing 12, 57 and 57, it returns 1. It returns 0 both when row 0
    ''' matches and when nothing matches or an error occurs, so callers cannot tell these apart.
    ''' </summary>
    Public Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer

        On Error Resume Next

        Dim IndiceRigaSelezionata As Integer = 0
        Dim ii As Integer

        For ii = 0 To Griglia.RowCount - 1 Step 1

            If Griglia.Rows(ii).Cells(0).FormattedValue = IndiceTMP Then
                IndiceRigaSelezionata = ii
                Exit For
            End If

        Next

        On Error GoTo 0

        Return IndiceRigaSelezionata

    End Function

    ''' <summary>
    ''' Keeps one sort setting per form and grid pair in TabellaOrdinamentoGriglia: it inserts a row
    ''' when none exists for the pair, otherwise it updates that row.
    ''' </summary>
    Public Sub SalvaOrdinamentoGriglia(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)

        'SALVO NELLA TABELLA ORDINAMENTOGRIGLIA LE IMPOSTAZIONI DELLA GRIGLIA

        Dim Comm As New MySqlCommand
        Dim LetturaOrdinamento As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE " & _
                    "Form = @Form and " & _
                    "Griglia = @Griglia"

        Comm.CommandText = g_Comando
        Comm.Connection = ConnessioneDB
        Comm.Parameters.AddWithValue("@Form", NomeForm)
        Comm.Parameters.AddWithValue("@Griglia", NomeGriglia)

        ' Read() advances the reader, but the choice below depends only on HasRows, that is,
        ' whether the form and grid pair already has a row.
        LetturaOrdinamento = Comm.ExecuteReader
        LetturaOrdinamento.Read()

        If Not LetturaOrdinamento.HasRows Then

            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "

            g_Comando = g_Comando & "VALUES ("

            g_Comando = g_Comando & "@Form,"

            g_Comando = g_Comando & "@Griglia,"

            ' Columns(n).DataGridView is the grid itself, so Colonna is the index of the grid's
            ' sorted column, not necessarily the clicked one.
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","

            g_Comando = g_Comando & "@NomeColonnaDB,"

            ' SortOrder None, Ascending and Descending are 0, 1 and 2, so the stored value is -1,
            ' 0 or 1. For example, Descending stores 1.
            g_Comando = g_Comando & "" & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""

            g_Comando = g_Comando & ")"

        Else

            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "

            g_Comando = g_Comando & "Form = @Form, "

            g_Comando = g_Comando & "Griglia = @Griglia, "

            g_Comando = g_Comando & "Colonna = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "

            g_Comando = g_Comando & "NomeColonnaDB = @NomeColonnaDB, "

            g_Comando = g_Comando & "Ordinamento = " & Val(Griglia.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "

            g_Comando = g_Comando & "WHERE Form = @Form and " & _
                                    "Griglia = @Griglia"

        End If

        ' The reader is closed before ExecuteNonQuery because MySqlConnection allows only one open
        ' reader at a time.
        LetturaOrdinamento.Close()

        Comm.CommandText = g_Comando
        Comm.Connection = ConnessioneDB
        ' The same command object is reused, so @Form and @Griglia added for the SELECT still
        ' apply. Only @NomeColonnaDB is new: the clicked column's DataPropertyName.
        Comm.Parameters.AddWithValue("@NomeColonnaDB", Griglia.Columns(NumeroColonnaCliccata).DataPropertyName)

        Comm.ExecuteNonQuery()

        Comm.Dispose()

    End Sub

    ''' <summary>
    ''' Looks up a customer in the in-memory TabellaAnagrafiche using the field named by CaricaDa.
    ''' It copies the first match into the five customer fields, then always reloads the grid, even
    ''' when nothing matches or CaricaDa names no known case.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)

        'RICERCO L'ANAGRAFICA


        Select Case CaricaDa

            Case "Indice"

                ' Val turns non-numeric text into 0, so the filter is always a valid number
                ' comparison.
                Dim ArrDatiAnagrafica() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")

                If ArrDatiAnagrafica.Count > 0 Then

                    'SE LE VARIABILI NON SONO VUOTE SIGNIFICA CHE RICADRO SU UN ANAGRAFICA SINGOLA

                    With ArrDatiAnagrafica(0)

                        IndiceAnagrafica.Text = .Item("Indice")
                        CodiceAnagrafica.Text = .Item("Codice").ToString
                        RagioneSociale.Text = .Item("RagioneSociale").ToString
                        PartitaIva.Text = .Item("PartitaIva").ToString
                        CodiceFiscale.Text = .Item("CodiceFiscale").ToString

                    End With

                End If

            Case "Codice"

                Dim ArrDatiAnagrafica() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")

                If ArrDatiAnagrafica.Count > 0 Then

                    'SE LE VARIABILI NON SONO VUOTE SIGNIFICA CHE RICADRO SU UN ANAGRAFICA SINGOLA

                    With ArrDatiAnagrafica(0)

                        IndiceAnagrafica.Text = .Item("Indice")
                        CodiceAnagrafica.Text = .Item("Codice").ToString
                        RagioneSociale.Text = .Item("RagioneSociale").ToString
                        PartitaIva.Text = .Item("PartitaIva").ToString
                        CodiceFiscale.Text = .Item("CodiceFiscale").ToString

                    End With

                End If

            Case "PartitaIva"

                ' Also accepts the stored number with an "IT" prefix. Typing 12345 finds a stored
                ' IT12345, and the field is then overwritten with the stored form.
                Dim ArrDatiAnagrafica() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "' or PartitaIva = 'IT" & ConvertiInStringa(PartitaIva.Text) & "'")

                If ArrDatiAnagrafica.Count > 0 Then

                    'SE LE VARIABILI NON SONO VUOTE SIGNIFICA CHE RICADRO SU UN ANAGRAFICA SINGOLA

                    With ArrDatiAnagrafica(0)

                        IndiceAnagrafica.Text = .Item("Indice")
                        CodiceAnagrafica.Text = .Item("Codice").ToString
                        RagioneSociale.Text = .Item("RagioneSociale").ToString
                        PartitaIva.Text = .Item("PartitaIva").ToString
                        CodiceFiscale.Text = .Item("CodiceFiscale").ToString

                    End With

                End If

            Case "CodiceFiscale"

                Dim ArrDatiAnagrafica() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "'")

                If ArrDatiAnagrafica.Count > 0 Then

                    'SE LE VARIABILI NON SONO VUOTE SIGNIFICA CHE RICADRO SU UN ANAGRAFICA SINGOLA

                    With ArrDatiAnagrafica(0)

                        IndiceAnagrafica.Text = .Item("Indice")
                        CodiceAnagrafica.Text = .Item("Codice").ToString
                        RagioneSociale.Text = .Item("RagioneSociale").ToString
                        PartitaIva.Text = .Item("PartitaIva").ToString
                        CodiceFiscale.Text = .Item("CodiceFiscale").ToString

                    End With

                End If

        End Select

        'PREPARO IL FILTRO DELLA GRIGLIA

        AggiornaGriglia()

    End Sub

    Private Sub ResetRagioneSociale_Click(sender As Object, e As EventArgs) Handles ResetRagioneSociale.Click

        PulisciCampiRagioneSociale()

        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Only reports whether at least one customer matches. It changes no field and does not reload
    ''' the grid. Unlike CaricaDatiAnagrafica, the PartitaIva check does not try the "IT" prefix,
    ''' and any other CercaDa returns False.
    ''' </summary>
    Public Function CercaAnagraficaDa(ByVal CercaDa As String) As Boolean

        CercaAnagraficaDa = False

        Select Case CercaDa

            Case "PartitaIva"

                Dim ArrDatiAnagrafica() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "'")

                If ArrDatiAnagrafica.Count > 0 Then CercaAnagraficaDa = True

            Case "CodiceFiscale"

                Dim ArrDatiAnagrafica() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "'")

                If ArrDatiAnagrafica.Count > 0 Then CercaAnagraficaDa = True

        End Select

    End Function

    Private Sub ResetDate_Click(sender As Object, e As EventArgs) Handles ResetDate.Click

        PulisciCampiDate()

        NumeroDocumento.Text = ""

        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' The current text is handed to F_Calendario through g_DataSelezionata before the modal dialog
    ''' opens. A non-empty result is copied back; an empty one leaves the field unchanged. The grid
    ''' reloads either way.
    ''' </summary>
    Private Sub Dal_DoubleClick(sender As Object, e As EventArgs) Handles Dal.DoubleClick

        On Error Resume Next

        g_DataSelezionata = Dal.Text

        F_Calendario.ShowDialog()

        If Not g_DataSelezionata = "" Then Dal.Text = g_DataSelezionata

        AggiornaGriglia()

        On Error GoTo 0

    End Sub

    Private Sub Dal_KeyUp(sender As Object, e As KeyEventArgs) Handles Dal.KeyUp

        ' While the date is only partly typed the grid is not reloaded. It reloads only when
        ' IsDateCris accepts the text, or when the field is emptied.
        If IsDateCris(Dal.Text) Or Dal.Text = "" Then AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Same calendar exchange as Dal_DoubleClick, for the end date.
    ''' </summary>
    Private Sub Al_DoubleClick(sender As Object, e As EventArgs) Handles Al.DoubleClick

        On Error Resume Next

        g_DataSelezionata = Al.Text

        F_Calendario.ShowDialog()

        If Not g_DataSelezionata = "" Then Al.Text = g_DataSelezionata

        AggiornaGriglia()

        On Error GoTo 0

    End Sub

    Private Sub Al_KeyUp(sender As Object, e As KeyEventArgs) Handles Al.KeyUp

        If IsDateCris(Al.Text) Or Al.Text = "" Then AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Every key release reloads the grid, with no check on the text, unlike the date fields.
    ''' </summary>
    Private Sub NumeroDocumento_KeyUp(sender As Object, e As KeyEventArgs) Handles NumeroDocumento.KeyUp

        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Rebuilds three parallel lists: CodiceDocumento holds the code, Doc shows "Documento
    ''' (Codice)", and TipoDocumento holds the description. Each starts with a blank entry and then
    ''' gets the same rows in the same order, so one index means the same type in all three. The
    ''' handlers below rely on this when they sync by SelectedIndex.
    ''' </summary>
    Public Sub CaricaDocumenti()

        'TABELLA TIPOLOGIE DOCUMENTI

        Dim ValoreTemp As String = CodiceDocumento.Text

        CodiceDocumento.Text = ""
        CodiceDocumento.Items.Clear()

        ' Puts the previous code text back while the item lists are refilled.
        CodiceDocumento.Text = ValoreTemp
        Doc.Text = ""
        Doc.Items.Clear()
        TipoDocumento.Text = ""
        TipoDocumento.Items.Clear()

        CodiceDocumento.Items.Add("")
        Doc.Items.Add("")
        TipoDocumento.Items.Add("")

        ' Own document types come first, ordered by Ordinamento, followed by active third-party
        ' types ordered by OrdinamentoIngresso.
        Dim ArrTipiDocumento() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Attivo = 1 and DocumentoDaTerzi = 0", "Ordinamento")

        If ArrTipiDocumento.Count > 0 Then

            Dim DatiTabellaTipiDocumenti As DataRow

            For Each DatiTabellaTipiDocumenti In ArrTipiDocumento

                CodiceDocumento.Items.Add(DatiTabellaTipiDocumenti.Item("Codice").ToString)
                Doc.Items.Add(DatiTabellaTipiDocumenti.Item("Documento").ToString & "  (" & DatiTabellaTipiDocumenti.Item("Codice").ToString & ")")
                TipoDocumento.Items.Add(DatiTabellaTipiDocumenti.Item("Documento"))

                ' The type whose code equals the stored setting becomes the selection. Setting
                ' Text picks the matching item, and its SelectedIndex is then copied to the other
                ' two lists. This can raise CodiceDocumento_SelectedIndexChanged.
                If DatiTabellaTipiDocumenti.Item("Codice") = LeggiVarString("F_ElencoDocumenti_CodiceDocumento") Then
                    CodiceDocumento.Text = DatiTabellaTipiDocumenti.Item("Codice").ToString
                    Doc.SelectedIndex = CodiceDocumento.SelectedIndex
                    TipoDocumento.SelectedIndex = CodiceDocumento.SelectedIndex
                End If

            Next

        End If

        Dim ArrTipiDocumentoIngresso() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Attivo = 1 and DocumentoDaTerzi = 1", "OrdinamentoIngresso")

        If ArrTipiDocumentoIngresso.Count > 0 Then

            Dim DatiTabellaTipiDocumenti As DataRow

            For Each DatiTabellaTipiDocumenti In ArrTipiDocumentoIngresso

                CodiceDocumento.Items.Add(DatiTabellaTipiDocumenti.Item("Codice").ToString)
                Doc.Items.Add(DatiTabellaTipiDocumenti.Item("Documento").ToString & "  (" & DatiTabellaTipiDocumenti.Item("Codice").ToString & ")")
                TipoDocumento.Items.Add(DatiTabellaTipiDocumenti.Item("Documento"))

                If DatiTabellaTipiDocumenti.Item("Codice") = LeggiVarString("F_ElencoDocumenti_CodiceDocumento") Then
                    CodiceDocumento.Text = DatiTabellaTipiDocumenti.Item("Codice").ToString
                    Doc.SelectedIndex = CodiceDocumento.SelectedIndex
                    TipoDocumento.SelectedIndex = CodiceDocumento.SelectedIndex
                End If

            Next

        End If


    End Sub

    Private Sub CodiceDocumento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceDocumento.SelectedIndexChanged

        ' The flag lets code change the selection without syncing the other lists or reloading the
        ' grid.
        If NonFareSelectChangeCodiceDocumento = True Then Exit Sub

        Doc.SelectedIndex = CodiceDocumento.SelectedIndex
        TipoDocumento.SelectedIndex = CodiceDocumento.SelectedIndex

        AggiornaGriglia()

    End Sub

    Private Sub Doc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Doc.SelectedIndexChanged

        ' Setting CodiceDocumento.SelectedIndex raises its own handler, which reloads the grid
        ' unless the flag is set.
        CodiceDocumento.SelectedIndex = Doc.SelectedIndex
        TipoDocumento.SelectedIndex = Doc.SelectedIndex

        If Not CodiceDocumento.Text = "" Then

            ' The invoiced/not-invoiced filter is enabled only for a known type whose Tipologia is
            ' not "Fattura". Otherwise the choice is forced to Tutti and the group is disabled.
            If Not TrovaParametriDocumento(CodiceDocumento.Text, "Tipologia") = "Fattura" And Not TrovaParametriDocumento(CodiceDocumento.Text, "Tipologia") = "" Then
                GroupBoxFatturato.Enabled = True
            Else
                Tutti.Checked = True
                GroupBoxFatturato.Enabled = False
            End If

            ' The agent filter is available only when the type's "Agente" parameter is "1".
            ' Otherwise it is emptied so it cannot affect the list.
            If TrovaParametriDocumento(CodiceDocumento.Text, "Agente") = "1" Then
                Agente.Enabled = True
            Else
                CodiceAgente.Text = ""
                Agente.Text = ""
                Agente.Enabled = False
            End If

        Else

            Tutti.Checked = True
            GroupBoxFatturato.Enabled = False

            CodiceAgente.Text = ""
            Agente.Text = ""
            Agente.Enabled = False

        End If

    End Sub

    Private Sub ResetRiferimento_Click(sender As Object, e As EventArgs) Handles ResetRiferimento.Click

        Riferimento.Text = ""
        NumeroRiferimento.Text = ""
        DalRiferimento.Text = ""
        AlRiferimento.Text = ""

        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Key releases in these reference fields do not reload the grid; the reset button and the
    ''' reference date fields do.
    ''' </summary>
    Private Sub Riferimento_KeyUp(sender As Object, e As KeyEventArgs) Handles Riferimento.KeyUp
    End Sub

    Private Sub NumeroRiferimento_KeyUp(sender As Object, e As KeyEventArgs) Handles NumeroRiferimento.KeyUp
    End Sub

    ''' <summary>
    ''' Same calendar exchange as Dal_DoubleClick, for the start of the reference date range.
    ''' </summary>
    Private Sub DalRiferimento_DoubleClick(sender As Object, e As EventArgs) Handles DalRiferimento.DoubleClick

        On Error Resume Next

        g_DataSelezionata = DalRiferimento.Text

        F_Calendario.ShowDialog()

        If Not g_DataSelezionata = "" Then DalRiferimento.Text = g_DataSelezionata

        AggiornaGriglia()

        On Error GoTo 0


    End Sub

    Private Sub DalRiferimento_KeyUp(sender As Object, e As KeyEventArgs) Handles DalRiferimento.KeyUp

        If IsDateCris(DalRiferimento.Text) Or DalRiferimento.Text = "" Then AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Same calendar exchange, for the end of the reference date range.
    ''' </summary>
    Private Sub AlRiferimento_DoubleClick(sender As Object, e As EventArgs) Handles AlRiferimento.DoubleClick

        On Error Resume Next

        g_DataSelezionata = AlRiferimento.Text

        F_Calendario.ShowDialog()

        If Not g_DataSelezionata = "" Then AlRiferimento.Text = g_DataSelezionata

        AggiornaGriglia()

        On Error GoTo 0

    End Sub

    Private Sub AlRiferimento_KeyUp(sender As Object, e As KeyEventArgs) Handles AlRiferimento.KeyUp

        If IsDateCris(AlRiferimento.Text) Or AlRiferimento.Text = "" Then AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' MouseUp is used, so only a mouse click reloads the grid. The code setting Tutti.Checked in
    ''' Doc_SelectedIndexChanged does not reload it.
    ''' </summary>
    Private Sub Tutti_MouseUp(sender As Object, e As MouseEventArgs) Handles Tutti.MouseUp

        AggiornaGriglia()

    End Sub

    Private Sub SoloFatturati_MouseUp(sender As Object, e As MouseEventArgs) Handles SoloFatturati.MouseUp

        AggiornaGriglia()

    End Sub

    Private Sub SoloNonFatturati_MouseUp(sender As Object, e As MouseEventArgs) Handles SoloNonFatturati.MouseUp

        AggiornaGriglia()

    End Sub

    Private Sub EsportazioneStandard_Click(sender As Object, e As EventArgs) Handles EsportazioneStandard.Click

        EsportaExcelStandard()

    End Sub

End Class
