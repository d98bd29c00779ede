' Lets the user link the numbered lines of the invoice being exported to the reference documents
' listed on F_EsportazioneInvioXML, and keeps those links in TabellaAssociataDatiAggiuntiviPA
' under the index g_IndiceFatturaDaEsportareInviare. InserisciDati fills Griglia from the export
' form's Righe grid, and CaricaDocumentiInseriti fills three parallel combo lists (Documenti,
' Tipo, Numero) from its GrigliaRiferimentiDocumenti. Links go into GrigliaDocumentiCollegati by
' hand through Inserisci or by text matching through AssociaAutomaticamente, and rows are removed
' through its image column. CaricaAssociazioniRiga reads stored links into that grid, and
' SalvaAssociazioniRiga, run on closing, replaces them. The fixed column indices used everywhere
' assume the two Dimensiona methods built the grids first.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Math

Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Public Class F_AssociazioneDocumentiFatturaPA

    Private Sub F_AssociazioneDocumentiFatturaPA_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Links are written before the export form, if still shown, is refreshed and checked for
        ' this invoice, so those calls run after the table already holds the new rows.
        Call SalvaAssociazioniRiga()

        If F_EsportazioneInvioXML.Visible Then
            F_EsportazioneInvioXML.AggiornaGrigliaCollegamentiRigheRiferimentiDocumenti(g_IndiceFatturaDaEsportareInviare)
            F_EsportazioneInvioXML.ControllaErrori()
        End If
    End Sub

    ''' <summary>
    ''' Windows keeps a window above the window that owns it; under Mono the window manager raises the
    ''' modal export window over the windows it owns. So under Mono this one is kept on top while it can
    ''' be used, and not while a message box disables it (the box would stay under it).
    ''' </summary>
    Private Sub F_AssociazioneDocumentiFatturaPA_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged, Me.Load
        ' The same handler also runs on Load, so TopMost is set before any change to Enabled
        ' happens.
        Me.TopMost = Me.Enabled And Type.GetType("Mono.Runtime") IsNot Nothing
    End Sub

    Private Sub F_AssociazioneDocumentiFatturaPA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        ' The icon is replaced only when the shared flag says a custom one was set; otherwise the
        ' designer icon stays.
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If
    End Sub
    ''' <summary>
    ''' Setting NumeroLinea to "" raises NumeroLinea_TextChanged, where Val("") is 0, so GroupBox2
    ''' is disabled together with the clearing.
    ''' </summary>
    Public Sub PulisciCampi()
        NumeroLinea.Text = ""
        Articolo.Text = ""
        Qta.Text = ""
        Documenti.Text = ""
        Tipo.Text = ""
        Numero.Text = ""
        Griglia.ClearSelection()
    End Sub
    ''' <summary>
    ''' Rebuilds Griglia with four unsortable columns so row order stays the insertion order of
    ''' InserisciDati and the "Riga" numbers read 1, 2, 3 down the grid; the grid is hidden while
    ''' its columns are replaced.
    ''' </summary>
    Public Sub DimensionaGriglia()
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Dim Colonna0 As New DataGridViewTextBoxColumn, Colonna1 As New DataGridViewTextBoxColumn, Colonna2 As New DataGridViewTextBoxColumn, Colonna3 As New DataGridViewTextBoxColumn
        Colonna0.HeaderText = "Riga"
        Colonna0.Width = 50
        Colonna1.HeaderText = "Articolo"
        Colonna1.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Colonna2.HeaderText = "Q.tà"
        Colonna2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonna2.DefaultCellStyle.Format = g_FormatoQta
        Colonna2.Width = 60
        Colonna3.HeaderText = "Riferimento"
        Colonna3.Width = 200
        Griglia.Columns.Insert(0, Colonna0)
        Griglia.Columns.Insert(1, Colonna1)
        Griglia.Columns.Insert(2, Colonna2)
        Griglia.Columns.Insert(3, Colonna3)
        For Contatore As Integer = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(Contatore).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Column 3 holds the "- Rif. Doc." header text that each line inherits; it stays hidden
        ' but AssociaAutomaticamente reads it.
        Griglia.Columns(3).Visible = False
        Griglia.Visible = True
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Walks the export form's Righe rows top to bottom and appends to Griglia the lines that can
    ''' be linked, numbering them in order and copying into column 3 the most recent reference
    ''' header above each line.
    ''' </summary>
    Public Sub InserisciDati()
        ' Counts only rows actually added, so a line's number is its position in Griglia, not its
        ' index in Righe; that number is what gets stored as NumeroLinea.
        Dim RiferimentoDocumento As Integer = 0
        Dim ValoreRiferimento As String = ""

        For I As Integer = 0 To F_EsportazioneInvioXML.Righe.RowCount - 1
            ' A description starting with "- Rif. Doc." becomes the current reference, and a blank
            ' description resets it; any other row keeps it, so all lines up to the next header or
            ' blank row share the same reference.
            If Mid$(F_EsportazioneInvioXML.Righe.Rows(I).Cells(1).FormattedValue, 1, 11) = "- Rif. Doc." Then
                ValoreRiferimento = F_EsportazioneInvioXML.Righe.Rows(I).Cells(1).FormattedValue
            ElseIf Trim$(F_EsportazioneInvioXML.Righe.Rows(I).Cells(1).FormattedValue) = "" Then
                ValoreRiferimento = ""
            End If

            ' Priced lines: quantity in column 3 above zero, a non-blank description, a code in
            ' column 0 that matches neither of the two special codes regardless of case, and a
            ' non-empty column 8.
            If ConvertiInNumeroPerDB(F_EsportazioneInvioXML.Righe.Rows(I).Cells(3).FormattedValue) > 0 And Trim$(F_EsportazioneInvioXML.Righe.Rows(I).Cells(1).FormattedValue) <> "" And UCase(F_EsportazioneInvioXML.Righe.Rows(I).Cells(0).FormattedValue) <> UCase$(g_CodiceRigaRivalsaINPS) And UCase(F_EsportazioneInvioXML.Righe.Rows(I).Cells(0).FormattedValue) <> UCase$(g_CodiceRigaContributoCassaPrevidenziale) And F_EsportazioneInvioXML.Righe.Rows(I).Cells(8).FormattedValue <> "" Then
                ' A row that passes the outer test but has column 4 at zero is skipped altogether,
                ' because the ElseIf branch below is then not tried.
                If Trim$(F_EsportazioneInvioXML.Righe.Rows(I).Cells(1).FormattedValue) <> "" And ConvertiInNumero(F_EsportazioneInvioXML.Righe.Rows(I).Cells(4).FormattedValue) > 0 Then
                    RiferimentoDocumento = RiferimentoDocumento + 1
                    Griglia.Rows.Add()
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = RiferimentoDocumento
                    Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = F_EsportazioneInvioXML.Righe.Rows(I).Cells(1).FormattedValue
                    ' The quantity is stored as text already rounded to g_DecimaliQta decimals,
                    ' and that text is what later ends up in the Qta field and column.
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = FormatNumber(ConvertiInNumero(F_EsportazioneInvioXML.Righe.Rows(I).Cells(3).FormattedValue), g_DecimaliQta)
                    If ValoreRiferimento <> "" Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = ValoreRiferimento
                    End If
                End If
            ElseIf F_EsportazioneInvioXML.EsportaRigheDescrittive.Checked = True Then
                If UCase(F_EsportazioneInvioXML.Righe.Rows(I).Cells(0).FormattedValue) <> UCase$(g_CodiceRigaRivalsaINPS) And UCase(F_EsportazioneInvioXML.Righe.Rows(I).Cells(0).FormattedValue) <> UCase$(g_CodiceRigaContributoCassaPrevidenziale) Then
                    ' Only rows with no column 8 value and a zero column 4 count as descriptive; a
                    ' zero-quantity row with column 8 set fits neither branch and is left out.
                    If F_EsportazioneInvioXML.Righe.Rows(I).Cells(8).FormattedValue = "" And ConvertiInNumero(F_EsportazioneInvioXML.Righe.Rows(I).Cells(4).FormattedValue) = 0 Then
                        If Trim$(F_EsportazioneInvioXML.Righe.Rows(I).Cells(1).FormattedValue) <> "" Then
                            RiferimentoDocumento = RiferimentoDocumento + 1
                            Griglia.Rows.Add()
                            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = RiferimentoDocumento
                            Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = F_EsportazioneInvioXML.Righe.Rows(I).Cells(1).FormattedValue
                            Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = FormatNumber(ConvertiInNumero(F_EsportazioneInvioXML.Righe.Rows(I).Cells(3).FormattedValue), g_DecimaliQta)
                            If ValoreRiferimento <> "" Then
                                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = ValoreRiferimento
                            End If
                        End If
                    End If
                End If
            End If
        Next
        Griglia.ClearSelection()
    End Sub
    ''' <summary>
    ''' Turns a number in comma-decimal form into dot-decimal text by dropping every "." and turning
    ''' each "," into "."; for example "1.234,56" becomes "1234.56", and empty input gives "".
    ''' </summary>
    Function ConvertiInNumeroPerXML(ByVal NumeroTMP As String) As String
        Dim CarattereConverti As String
        Dim NumeroConvertito As String

        NumeroConvertito = ""

        For Contatore As Integer = 1 To Len(NumeroTMP)
            CarattereConverti = Mid$(NumeroTMP, Contatore, 1)

            If CarattereConverti = "." Then
                CarattereConverti = ""
            End If
            If CarattereConverti = "," Then
                CarattereConverti = "."
            End If

            NumeroConvertito = NumeroConvertito + CarattereConverti
        Next
        ConvertiInNumeroPerXML = NumeroConvertito
    End Function
    ''' <summary>
    ''' Fills Documenti, Tipo and Numero in lockstep, so item J of each refers to the same row of
    ''' GrigliaRiferimentiDocumenti; the selection handler and AssociaAutomaticamente both read the
    ''' three lists by the same index.
    ''' </summary>
    Public Sub CaricaDocumentiInseriti()
        ' While this is active, a failing statement is skipped and filling goes on with the next
        ' one.
        On Error Resume Next
        Documenti.Text = ""
        Documenti.Items.Clear()
        Tipo.Text = ""
        Tipo.Items.Clear()
        Numero.Text = ""
        Numero.Items.Clear()
        ' The blank first entry lets the user pick no document; it shifts each grid row to list
        ' index I + 1 in all three lists alike.
        Documenti.Items.Add("")
        Tipo.Items.Add("")
        Numero.Items.Add("")
        If F_EsportazioneInvioXML.GrigliaRiferimentiDocumenti.RowCount > 0 Then
            For I As Integer = 0 To F_EsportazioneInvioXML.GrigliaRiferimentiDocumenti.RowCount - 1
                ' The label reads like "DDT - N° 12 del X" (column 2, then column 4 after "N° ",
                ' then column 3 after "del"); its "N° ..." part is what AssociaAutomaticamente
                ' searches for.
                Documenti.Items.Add(F_EsportazioneInvioXML.GrigliaRiferimentiDocumenti.Rows(I).Cells(2).FormattedValue & " - N° " & F_EsportazioneInvioXML.GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue & " del " & F_EsportazioneInvioXML.GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)
                Tipo.Items.Add(F_EsportazioneInvioXML.GrigliaRiferimentiDocumenti.Rows(I).Cells(2).FormattedValue)
                Numero.Items.Add(F_EsportazioneInvioXML.GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue)
            Next
        End If
        On Error GoTo 0
    End Sub

    Private Sub Documenti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Documenti.SelectedIndexChanged
        ' Copies the type and number at the same index from the parallel lists, so the hidden
        ' fields always match the chosen label.
        Tipo.Text = Tipo.Items(Documenti.SelectedIndex)
        Numero.Text = Numero.Items(Documenti.SelectedIndex)

        ' Inserisci stays usable only while a non-blank document is chosen, which also covers
        ' picking the blank first entry.
        If Documenti.Text <> "" Then
            Inserisci.Enabled = True
        Else
            Inserisci.Enabled = False
        End If
    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub
    Private Sub Griglia_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor marks the three visible columns, where a click loads the line into the
        ' fields below.
        If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Or e.ColumnIndex = 2 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Copies line number, article and quantity of the current row into the fields; the change to
    ''' NumeroLinea then enables GroupBox2 through NumeroLinea_TextChanged.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.Click

        'Carica sotto i campi relativi alla riga selezionata
        On Error Resume Next
        ' Leaves at once when nothing is selected or the grid has not been built yet, for example
        ' before DimensionaGriglia has run.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub

        ' Any name other than "Collegamenti" makes the check look at Griglia.
        If ControllaSeEsisteUnaRigaSelezionata("") = True Then

            NumeroLinea.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).FormattedValue
            Articolo.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue
            Qta.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).FormattedValue

        Else
            Griglia.ClearSelection()
        End If

        On Error GoTo 0

    End Sub
    Private Sub Griglia_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 27 Then
            PulisciCampi()
        End If
    End Sub
    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        ' Swallows Return so the key does not move the current row and change what is shown in the
        ' fields.
        If e.KeyCode = Keys.Return Then e.SuppressKeyPress = True
    End Sub

    Private Sub Griglia_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ' Reuses the click handler to refill the fields; its arguments are never read, so the
            ' values passed here don't matter.
            Griglia_Click("", AcceptButton)
        Else
            PulisciCampi()
        End If
    End Sub
    Private Sub Griglia_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.ColumnHeaderMouseClick
        PulisciCampi()
    End Sub

    Private Sub NumeroLinea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumeroLinea.TextChanged
        ' GroupBox2, where a document is picked and linked, is usable only while a line is loaded:
        ' Val("3") is 3 and enables it, Val("") is 0 and disables it.
        If Val(NumeroLinea.Text) > 0 Then
            GroupBox2.Enabled = True
        Else
            GroupBox2.Enabled = False
        End If
    End Sub
    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        ' The fields are cleared on each press, and the selection change or click that follows
        ' refills them from the new current row; a press that selects nothing leaves them empty.
        PulisciCampi()
    End Sub

    Public Sub PulisciCampiDocumentiCollegati()
        Documenti.Text = ""
        Tipo.Text = ""
        Numero.Text = ""
    End Sub

    ''' <summary>
    ''' Adds one link between the loaded line and the chosen document; nothing reaches the database
    ''' until SalvaAssociazioniRiga runs.
    ''' </summary>
    Private Sub Inserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inserisci.Click
        If Trim(Numero.Text) = "" Then
            MsgBox("Selezionare il documento da collegare alla linea n° " & NumeroLinea.Text, MsgBoxStyle.Critical)
            Documenti.DroppedDown = True
            Exit Sub
        End If


        ' Only the exact triple of type, number and line number is refused, so one document may
        ' link to several lines and one line to several documents; the values are compared as
        ' displayed text.
        For I As Integer = 0 To GrigliaDocumentiCollegati.RowCount - 1
            If Tipo.Text = GrigliaDocumentiCollegati.Rows(I).Cells(4).FormattedValue And Numero.Text = GrigliaDocumentiCollegati.Rows(I).Cells(5).FormattedValue And NumeroLinea.Text = GrigliaDocumentiCollegati.Rows(I).Cells(1).FormattedValue Then
                MsgBox("Documento già collegato!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        Next

        GrigliaDocumentiCollegati.Rows.Add()
        ' Column 0 is filled for completeness, but saving takes the index from
        ' g_IndiceFatturaDaEsportareInviare, not from this cell.
        GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(0).Value = Val(g_IndiceFatturaDaEsportareInviare)
        GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(1).Value = NumeroLinea.Text
        GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(2).Value = Articolo.Text
        GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(3).Value = Qta.Text
        GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(4).Value = Tipo.Text
        GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(5).Value = Numero.Text
        GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(6).Value = Documenti.Text
        ' Clearing the chosen document afterwards means the next link needs a fresh selection.
        Call PulisciCampiDocumentiCollegati()
        GrigliaDocumentiCollegati.ClearSelection()
    End Sub
    Private Sub CancellaTutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaTutto.Click
        If MsgBox("Attenzione, eliminare tutti i collegamenti?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        ' Only the grid is emptied; the stored rows are deleted when SalvaAssociazioniRiga next
        ' runs, which happens on closing.
        GrigliaDocumentiCollegati.RowCount = 0
        Call PulisciCampiDocumentiCollegati()
        GrigliaDocumentiCollegati.ClearSelection()
    End Sub

    ''' <summary>
    ''' Builds one batch: a DELETE of every stored link of this invoice, followed by one INSERT per
    ''' grid row, all run by a single ExecuteNonQuery; the grid therefore becomes the full stored
    ''' set, and an empty grid just deletes everything.
    ''' </summary>
    Public Sub SalvaAssociazioniRiga()
        Dim DbComando As New MySqlCommand

        g_Comando = "DELETE from TabellaAssociataDatiAggiuntiviPA where IndiceDocumento = " & Val(g_IndiceFatturaDaEsportareInviare) & ";"

        If GrigliaDocumentiCollegati.RowCount > 0 Then

            For i As Integer = 0 To GrigliaDocumentiCollegati.RowCount - 1
                ' Parameter names get the row index as a suffix so they are unique within the
                ' batch; row 2 uses @Articolo2, @Qta2 and so on.
                g_Comando = g_Comando & "INSERT INTO TabellaAssociataDatiAggiuntiviPA (IndiceDocumento, NumeroLinea, Articolo, Qta, Tipo, NumeroDocumentoPA, DescrizioneDocumentoCollegamento) "
                g_Comando = g_Comando & "VALUES ("
                g_Comando = g_Comando & "" & Val(g_IndiceFatturaDaEsportareInviare) & ", "
                ' The line number goes through Val, so text that does not start with a number is
                ' stored as 0.
                g_Comando = g_Comando & "" & Val(GrigliaDocumentiCollegati.Rows(i).Cells(1).FormattedValue) & ", "
                ' Both branches insert the same placeholder; they differ only in the value, which
                ' is the trimmed article cut to its first 255 characters when it is longer.
                If Len(Trim(GrigliaDocumentiCollegati.Rows(i).Cells(2).FormattedValue)) > 255 Then
                    g_Comando = g_Comando & "@Articolo" & i & ", "
                    DbComando.Parameters.AddWithValue("@Articolo" & i, Mid$(Trim(GrigliaDocumentiCollegati.Rows(i).Cells(2).FormattedValue), 1, 255))
                Else
                    g_Comando = g_Comando & "@Articolo" & i & ", "
                    DbComando.Parameters.AddWithValue("@Articolo" & i, Trim(GrigliaDocumentiCollegati.Rows(i).Cells(2).FormattedValue))
                End If
                g_Comando = g_Comando & "@Qta" & i & ", "
                DbComando.Parameters.AddWithValue("@Qta" & i, Trim(GrigliaDocumentiCollegati.Rows(i).Cells(3).FormattedValue))
                g_Comando = g_Comando & "@Tipo" & i & ", "
                DbComando.Parameters.AddWithValue("@Tipo" & i, Trim(GrigliaDocumentiCollegati.Rows(i).Cells(4).FormattedValue))
                g_Comando = g_Comando & "@NumeroDocumentoPA" & i & ", "
                DbComando.Parameters.AddWithValue("@NumeroDocumentoPA" & i, Trim(GrigliaDocumentiCollegati.Rows(i).Cells(5).FormattedValue))
                g_Comando = g_Comando & "@DescrizioneDocumentoCollegamento" & i & " "
                DbComando.Parameters.AddWithValue("@DescrizioneDocumentoCollegamento" & i, Trim(GrigliaDocumentiCollegati.Rows(i).Cells(6).FormattedValue))
                g_Comando = g_Comando & ");"
            Next
        End If

        DbComando.CommandText = g_Comando
        ' The command runs on the shared ConnessioneDB exactly as it stands; it is neither opened
        ' nor closed here.
        DbComando.Connection = ConnessioneDB
        DbComando.ExecuteNonQuery()

        DbComando.Dispose()
    End Sub
    ''' <summary>
    ''' Appends this invoice's stored links to GrigliaDocumentiCollegati in Indice order without
    ''' clearing it first, so the grid needs to be freshly built before the call or rows would be
    ''' doubled.
    ''' </summary>
    Public Sub CaricaAssociazioniRiga()
        Dim DbComando As New MySqlCommand
        Dim DbLettore As MySqlDataReader

        Dim Comando As String = "Select * " & _
                    "FROM TabellaAssociataDatiAggiuntiviPA " & _
                    "where IndiceDocumento = " & Val(g_IndiceFatturaDaEsportareInviare) & " " & _
                    "ORDER BY Indice "
        DbComando.CommandText = Comando
        DbComando.Connection = ConnessioneDB
        DbLettore = DbComando.ExecuteReader()

        If DbLettore.HasRows Then
            Do While DbLettore.Read

                ' Column 0 is left empty here, unlike the two insert paths; nothing in this form
                ' reads it back.
                GrigliaDocumentiCollegati.Rows.Add()
                GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(1).Value = DbLettore.Item("NumeroLinea")
                GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(2).Value = DbLettore.Item("Articolo")
                GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(3).Value = DbLettore.Item("Qta")
                GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(4).Value = DbLettore.Item("Tipo")
                GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(5).Value = DbLettore.Item("NumeroDocumentoPA")
                GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(6).Value = DbLettore.Item("DescrizioneDocumentoCollegamento")
            Loop
        End If
        ' The reader is closed before returning, since the shared connection can't run other
        ' commands while a reader is still open on it.
        DbLettore.Close()
        GrigliaDocumentiCollegati.ClearSelection()
    End Sub
    ''' <summary>
    ''' Builds eight columns: 0 to 6 match the table fields in the order SalvaAssociazioniRiga reads
    ''' them, and 7 is an image column used as a delete button. Only the line number, the document
    ''' label and the button stay visible.
    ''' </summary>
    Public Sub DimensionaGrigliaDocumentiCollegati()
        GrigliaDocumentiCollegati.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaDocumentiCollegati.DefaultCellStyle.ForeColor = Color.Black
        GrigliaDocumentiCollegati.Visible = False
        GrigliaDocumentiCollegati.DataSource = Nothing
        GrigliaDocumentiCollegati.RowCount = 1
        GrigliaDocumentiCollegati.CurrentCell = Nothing
        GrigliaDocumentiCollegati.ColumnCount = 0
        GrigliaDocumentiCollegati.Refresh()
        Dim Colonna0 As New DataGridViewTextBoxColumn, Colonna1 As New DataGridViewTextBoxColumn, Colonna2 As New DataGridViewTextBoxColumn, Colonna3 As New DataGridViewTextBoxColumn, Colonna4 As New DataGridViewTextBoxColumn
        Dim Colonna5 As New DataGridViewTextBoxColumn, Colonna6 As New DataGridViewTextBoxColumn, Colonna7 As New DataGridViewImageColumn
        Colonna0.HeaderText = "IndiceDocumento"
        Colonna0.Width = 50
        Colonna1.HeaderText = "Riga"
        Colonna1.Width = 50
        Colonna2.HeaderText = "Articolo"
        Colonna2.Width = 50
        Colonna3.HeaderText = "Qta"
        Colonna3.Width = 50
        Colonna4.HeaderText = "Tipo"
        Colonna4.Width = 50
        Colonna5.HeaderText = "NumeroDocumentoPA"
        Colonna5.Width = 50
        Colonna6.HeaderText = "Documento"
        Colonna6.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' Every cell in column 7 shows the image of PulsantePerImmagine, so the column works as a
        ' row-by-row delete button.
        Colonna7.Image = PulsantePerImmagine.Image
        Colonna7.DataPropertyName = ""
        Colonna7.HeaderText = ""
        Colonna7.Name = ""
        Colonna7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Colonna7.Width = 25

        GrigliaDocumentiCollegati.Columns.Insert(0, Colonna0)
        GrigliaDocumentiCollegati.Columns.Insert(1, Colonna1)
        GrigliaDocumentiCollegati.Columns.Insert(2, Colonna2)
        GrigliaDocumentiCollegati.Columns.Insert(3, Colonna3)
        GrigliaDocumentiCollegati.Columns.Insert(4, Colonna4)
        GrigliaDocumentiCollegati.Columns.Insert(5, Colonna5)
        GrigliaDocumentiCollegati.Columns.Insert(6, Colonna6)
        GrigliaDocumentiCollegati.Columns.Insert(7, Colonna7)

        For Contatore As Integer = 0 To GrigliaDocumentiCollegati.ColumnCount - 1
            GrigliaDocumentiCollegati.Columns(Contatore).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaDocumentiCollegati.Columns(0).Visible = False
        GrigliaDocumentiCollegati.Columns(2).Visible = False
        GrigliaDocumentiCollegati.Columns(3).Visible = False
        GrigliaDocumentiCollegati.Columns(4).Visible = False
        GrigliaDocumentiCollegati.Columns(5).Visible = False
        GrigliaDocumentiCollegati.Visible = True
        GrigliaDocumentiCollegati.ClearSelection()
    End Sub
    Private Sub GrigliaDocumentiCollegati_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaDocumentiCollegati.MouseUp
        ' The selection is cleared unless the current cell lies in column 7, so rows never look
        ' selected except when the delete button is pressed.
        If Not GrigliaDocumentiCollegati.CurrentCellAddress.X = 7 Then
            GrigliaDocumentiCollegati.ClearSelection()
        End If
    End Sub
    Private Sub GrigliaDocumentiCollegati_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaDocumentiCollegati.SelectionChanged
        ' Same rule as on mouse up, applied to keyboard and code changes too; the selection kept
        ' on column 7 is what GrigliaDocumentiCollegati_Click checks before deleting.
        If Not GrigliaDocumentiCollegati.CurrentCellAddress.X = 7 Then
            GrigliaDocumentiCollegati.ClearSelection()
        End If
    End Sub
    Private Sub GrigliaDocumentiCollegati_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaDocumentiCollegati.ColumnHeaderMouseClick
        Call PulisciCampiDocumentiCollegati()
    End Sub

    ''' <summary>
    ''' "Collegamenti" checks GrigliaDocumentiCollegati and any other name checks Griglia; the scan
    ''' stops at the first selected row and gives False for an empty grid.
    ''' </summary>
    Public Function ControllaSeEsisteUnaRigaSelezionata(ByVal NomeGriglia As String) As Boolean
        Dim Trovato As Boolean = False
        If NomeGriglia = "Collegamenti" Then
            If GrigliaDocumentiCollegati.RowCount > 0 Then
                For I As Integer = 0 To GrigliaDocumentiCollegati.RowCount - 1
                    If GrigliaDocumentiCollegati.Rows(I).Selected = True Then
                        Trovato = True
                        Exit For
                    End If
                Next
            End If
        Else
            If Griglia.RowCount > 0 Then
                For I As Integer = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(I).Selected = True Then
                        Trovato = True
                        Exit For
                    End If
                Next
            End If
        End If

        Return Trovato
    End Function

    Private Sub GrigliaDocumentiCollegati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaDocumentiCollegati.Click
        On Error Resume Next
        Dim MievePosizione As Point = GrigliaDocumentiCollegati.CurrentCellAddress
        ' Deletion needs both the button column and a selected row; the confirmation guards
        ' against stray clicks on the image.
        If MievePosizione.X = 7 And ControllaSeEsisteUnaRigaSelezionata("Collegamenti") Then
            If MsgBox("Attenzione, eliminare il collegamento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                GrigliaDocumentiCollegati.ClearSelection()
                Exit Sub
            End If
            ' The current row is removed only from the grid; the table follows when
            ' SalvaAssociazioniRiga runs.
            GrigliaDocumentiCollegati.Rows.RemoveAt(GrigliaDocumentiCollegati.CurrentRow.Index)
        End If
        GrigliaDocumentiCollegati.ClearSelection()
        On Error GoTo 0
    End Sub
    Private Sub GrigliaDocumentiCollegati_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaDocumentiCollegati.CellMouseLeave
        Cursor = Cursors.Default
    End Sub
    Private Sub GrigliaDocumentiCollegati_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaDocumentiCollegati.CellMouseMove
        If e.ColumnIndex = 7 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Links lines to documents by text: for each Griglia row, the "N°..." tail of its hidden
    ''' reference is searched, ignoring case, inside every non-blank document label, and each match
    ''' adds one link row. For example the reference "- Rif. Doc. DDT N° 12 del X" gives "N° 12 del
    ''' X", which is found in the label "DDT - N° 12 del X".
    ''' </summary>
    Private Sub AssociaAutomaticamente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssociaAutomaticamente.Click
        Dim StringaRiferimento As String

        ' Refuses to run while links exist, so automatic links never mix with links entered by
        ' hand.
        If GrigliaDocumentiCollegati.RowCount > 0 Then
            MsgBox("Attenzione, cancellare prima i riferimenti inseriti!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        DimensionaGrigliaDocumentiCollegati()

        StringaRiferimento = ""

        For I As Integer = 0 To Griglia.RowCount - 1
            For J As Integer = 0 To Documenti.Items.Count - 1
                If Documenti.Items(J) <> "" Then
                    ' Lines without a reference, or whose reference has no "N°", give "" and are
                    ' skipped; one line can match several labels and then gets one row for each.
                    StringaRiferimento = TagliaStringaRiferimento(Griglia.Rows(I).Cells(3).FormattedValue)
                    If StringaRiferimento <> "" Then
                        If (UCase(Documenti.Items(J)).ToString.Contains(UCase(StringaRiferimento))) Then
                            GrigliaDocumentiCollegati.Rows.Add()
                            GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(0).Value = Val(g_IndiceFatturaDaEsportareInviare)
                            GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(1).Value = Griglia.Rows(I).Cells(0).FormattedValue
                            GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(2).Value = Griglia.Rows(I).Cells(1).FormattedValue
                            GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(3).Value = Griglia.Rows(I).Cells(2).FormattedValue
                            ' Type and number come from the same index J as the matching label,
                            ' which the parallel filling in CaricaDocumentiInseriti makes sure of.
                            GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(4).Value = Tipo.Items(J)
                            GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(5).Value = Numero.Items(J)
                            GrigliaDocumentiCollegati.Rows(GrigliaDocumentiCollegati.RowCount - 1).Cells(6).Value = Documenti.Items(J)
                        End If
                    End If
                End If
            Next
        Next
        Griglia.ClearSelection()

        ' Tells the user whether anything matched; an empty result points to references that don't
        ' follow the format explained by InfoAssociazioneAutomatica.
        If GrigliaDocumentiCollegati.RowCount = 0 Then
            MsgBox("Associazione non riuscita. Non sono presenti elementi nel documento che permettono l'associazione tra righe e riferimenti", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Associazione effettuata! E' consigliato controllare la corretta associazione delle righe.", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Gives the text from the first "N°" to the end, or "" when there is none or the input is
    ''' empty; for example "- Rif. Doc. DDT N° 7 del X" gives "N° 7 del X".
    ''' </summary>
    Function TagliaStringaRiferimento(ByVal StringaTMP As String) As String
        Dim StringaTagliata As String

        StringaTagliata = ""

        For I As Integer = 1 To StringaTMP.Length
            If Mid$(StringaTMP, I, 2) = "N°" Then
                ' The length passed here can run past the end of the string; Mid$ then returns
                ' only what is left.
                StringaTagliata = Mid$(StringaTMP, I, StringaTMP.Length)
                Exit For
            End If
        Next

        Return StringaTagliata
    End Function
    Private Sub InfoAssociazioneAutomatica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoAssociazioneAutomatica.Click
        On Error Resume Next
        ' The help text is handed to F_Informazioni through the shared g_TestoInformazioni;
        ' Chr(13) breaks lines, and the quoted sample is the reference format that
        ' AssociaAutomaticamente can match.
        g_TestoInformazioni = "Per far si che le associazioni avvengano automaticamente in modo corretto è necessario utilizzare lo standard di fattura generato automaticamente dalla funzione ""Raggruppamento Documenti"":" & Chr(13) & Chr(13) & _
                                "Quindi i riferimenti ai DDT in fattura dovranno rispettare il formato:" & Chr(13) & Chr(13) & _
                                """- Rif. Doc. DDT N° XX del XX/XX/XXXX"""
        F_Informazioni.ShowDialog()
        On Error GoTo 0
    End Sub
End Class
