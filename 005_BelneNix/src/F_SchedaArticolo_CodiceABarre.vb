' Keeps two lists on the article form: the article's barcodes and its FatturaPA codes. It also
' shows the article's most recent purchase and sale price. Barcodes live only in the
' GrigliaCodiciABarre rows. Adding one checks it against other articles' main codes, against the
' additional codes in an in-memory dataset and against rows already in the grid; adding or
' removing sets Modificato. FatturaPA codes are read from and deleted in TabellaCodiciFatturaPA
' directly, and the grid is rebuilt after each delete. Both grids use a last image column as a
' delete button and rely on fixed column indices, and they share the NoGrigliaClick flag, which
' MouseDown resets.
#Region "Imports"

Imports MySql.Data.MySqlClient

#End Region

Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

    ''' <summary>
    ''' Shared by the Click handlers of the barcode grid and the FatturaPA grid. It is set to True
    ''' after a row is deleted through the delete column, so the next Click on either grid only
    ''' clears that grid's selection. MouseDown on either grid resets it, so only a Click without a
    ''' fresh mouse press is held back.
    ''' </summary>
    Dim NoGrigliaClick As Boolean

    ''' <summary>
    ''' These controls serve CaricaUltimoPrezzo. It writes the two price boxes, reads
    ''' UltimoPrezzoImponibile to choose net or VAT-inclusive display, and treats an empty
    ''' TextBoxMagazzinoInUso as no warehouse.
    ''' </summary>
    Friend WithEvents UltimoPrezzoVendita As System.Windows.Forms.TextBox
    Friend WithEvents UltimoPrezzoAcquisto As System.Windows.Forms.TextBox
    Friend WithEvents UltimoPrezzoImponibile As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxMagazzinoInUso As System.Windows.Forms.TextBox

#End Region

    ''' <summary>
    ''' Fills the last purchase and last sale price boxes from the newest matching TabellaRighe row
    ''' for the current article in warehouse g_CodiceMagazzino. Both boxes are first set to zero, so
    ''' an early exit or a missing row still leaves a defined value.
    ''' </summary>
    Public Sub CaricaUltimoPrezzo()

        Dim MyCommand As New MySqlCommand
        Dim myReaderArticolo As MySqlDataReader
        Dim UltimoPrezzo As Double
        Dim UltimoSconto1 As Double
        Dim UltimoSconto2 As Double

        UltimoPrezzoAcquisto.Text = FormatNumber(0, g_DecimaliPrezzo) & " €"
        UltimoPrezzoVendita.Text = FormatNumber(0, g_DecimaliPrezzo) & " €"

        ' The box only gates the lookup; the queries filter on g_CodiceMagazzino, not on this
        ' text.
        If TextBoxMagazzinoInUso.Text = "" Then Exit Sub

        UltimoPrezzo = 0
        UltimoSconto1 = 0
        UltimoSconto2 = 0

        ' Rows from documents flagged DocumentoDaTerzi = 1 and CreaDebito = 1 feed the purchase
        ' price. Sorting by DataDocumento descending and reading only the first row picks the most
        ' recent one, and negative prices and empty codes are excluded.
        g_Comando = "Select PrezzoUnitario, Sconto1, Sconto2 From TabellaRighe INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaRighe.CodiceDocumento " & _
                                " WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 1 and TabellaRighe.Articolo = 1 and TabellaRighe.PrezzoUnitario >= 0 " & _
                                " and TabellaParametriDocumenti.CreaDebito = 1 and TabellaRighe.Codice = @Codice " & _
                                " and TabellaRighe.CodiceMagazzino = @CodiceMagazzino and TabellaRighe.Codice <> '' ORDER BY TabellaRighe.DataDocumento DESC"

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB
        MyCommand.Parameters.AddWithValue("@Codice", Codice.Text)
        MyCommand.Parameters.AddWithValue("@CodiceMagazzino", g_CodiceMagazzino)

        myReaderArticolo = MyCommand.ExecuteReader()

        If myReaderArticolo.HasRows Then

            myReaderArticolo.Read()

            ' A NULL column counts as zero. So a NULL price on the newest row leaves the box at
            ' zero even when older rows carry a price.
            If Not IsDBNull(myReaderArticolo("PrezzoUnitario")) Then
                UltimoPrezzo = CDbl(myReaderArticolo("PrezzoUnitario"))
            Else
                UltimoPrezzo = 0
            End If

            If Not IsDBNull(myReaderArticolo("Sconto1")) Then
                UltimoSconto1 = CDbl(myReaderArticolo("Sconto1"))
            Else
                UltimoSconto1 = 0
            End If

            If Not IsDBNull(myReaderArticolo("Sconto2")) Then
                UltimoSconto2 = CDbl(myReaderArticolo("Sconto2"))
            Else
                UltimoSconto2 = 0
            End If

        End If

        ' The reader is closed before the same connection runs the second query.
        myReaderArticolo.Close()

        ' A zero price means no usable row, so the zero already shown stays. Otherwise the two
        ' discounts go through CalcolaSconto, and when UltimoPrezzoImponibile is unchecked
        ' AggiungiIva adds the VAT rate parsed from ValoreIva.Text.
        If UltimoPrezzo <> 0 Then
            If UltimoPrezzoImponibile.Checked = True Then
                UltimoPrezzoAcquisto.Text = FormatNumber(CalcolaSconto(UltimoPrezzo, UltimoSconto1, UltimoSconto2), g_DecimaliPrezzo) & " €"
            Else
                UltimoPrezzoAcquisto.Text = FormatNumber(AggiungiIva(CalcolaSconto(UltimoPrezzo, UltimoSconto1, UltimoSconto2), ConvertiInNumero(ValoreIva.Text)), g_DecimaliPrezzo) & " €"
            End If
        End If

        UltimoPrezzo = 0
        UltimoSconto1 = 0
        UltimoSconto2 = 0

        ' Same query with DocumentoDaTerzi = 0 and CreaCredito = 1, feeding the sale price. The
        ' @Codice and @CodiceMagazzino parameters added for the first query stay on MyCommand and
        ' are reused here, so they must not be cleared between the two runs.
        g_Comando = "Select PrezzoUnitario, Sconto1, Sconto2 From TabellaRighe INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaRighe.CodiceDocumento " & _
                                " WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 0 and TabellaRighe.Articolo = 1 and TabellaRighe.PrezzoUnitario >= 0 " & _
                                " and TabellaParametriDocumenti.CreaCredito = 1 and TabellaRighe.Codice = @Codice " & _
                                " and TabellaRighe.CodiceMagazzino = @CodiceMagazzino and TabellaRighe.Codice <> '' ORDER BY TabellaRighe.DataDocumento DESC"

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        myReaderArticolo = MyCommand.ExecuteReader()

        If myReaderArticolo.HasRows Then

            myReaderArticolo.Read()

            If Not IsDBNull(myReaderArticolo("PrezzoUnitario")) Then
                UltimoPrezzo = CDbl(myReaderArticolo("PrezzoUnitario"))
            Else
                UltimoPrezzo = 0
            End If

            If Not IsDBNull(myReaderArticolo("Sconto1")) Then
                UltimoSconto1 = CDbl(myReaderArticolo("Sconto1"))
            Else
                UltimoSconto1 = 0
            End If

            If Not IsDBNull(myReaderArticolo("Sconto2")) Then
                UltimoSconto2 = CDbl(myReaderArticolo("Sconto2"))
            Else
                UltimoSconto2 = 0
            End If

        End If

        myReaderArticolo.Close()

        ' Same display rule as the purchase price, applied to the sale box.
        If UltimoPrezzo <> 0 Then
            If UltimoPrezzoImponibile.Checked = True Then
                UltimoPrezzoVendita.Text = FormatNumber(CalcolaSconto(UltimoPrezzo, UltimoSconto1, UltimoSconto2), g_DecimaliPrezzo) & " €"
            Else
                UltimoPrezzoVendita.Text = FormatNumber(AggiungiIva(CalcolaSconto(UltimoPrezzo, UltimoSconto1, UltimoSconto2), ConvertiInNumero(ValoreIva.Text)), g_DecimaliPrezzo) & " €"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Empties the barcode grid and rebuilds it with text column 0 holding the code and image
    ''' column 1 acting as a delete button. The Click and CellMouseMove handlers test column 1, and
    ''' EsistenzaCodiceABarre reads cell 0. CancellaTuttiCodiciABarre calls this to drop every
    ''' barcode, which touches only the grid.
    ''' </summary>
    Public Sub DimensionaGrigliaCodiciABarre()

        ' Hiding the grid during the rebuild and setting CurrentCell to Nothing before ColumnCount
        ' = 0 follow the same pattern as AggiornaGrigliaCodiciFatturaPA.
        GrigliaCodiciABarre.Visible = False
        GrigliaCodiciABarre.DataSource = Nothing
        GrigliaCodiciABarre.RowCount = 1
        GrigliaCodiciABarre.CurrentCell = Nothing
        GrigliaCodiciABarre.ColumnCount = 0
        GrigliaCodiciABarre.Refresh()
        GrigliaCodiciABarre.AutoGenerateColumns = False

        Dim NuovaColonna1 As New DataGridViewTextBoxColumn
        NuovaColonna1.DataPropertyName = "CodiceABarre"
        NuovaColonna1.HeaderText = "Codice"
        NuovaColonna1.Name = "CodiceABarre"
        NuovaColonna1.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        NuovaColonna1.SortMode = DataGridViewColumnSortMode.NotSortable

        ' With an empty name and data property the image column has no bound value. Each cell
        ' shows PulsantePerImmagine's image, and the column is as wide as the delete-all button.
        Dim NuovaColonna2 As New DataGridViewImageColumn
        NuovaColonna2.Image = PulsantePerImmagine.Image
        NuovaColonna2.DataPropertyName = ""
        NuovaColonna2.HeaderText = ""
        NuovaColonna2.Name = ""
        NuovaColonna2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        NuovaColonna2.Width = CancellaTuttiCodiciABarre.Width

        GrigliaCodiciABarre.Columns.Insert(0, NuovaColonna1)
        GrigliaCodiciABarre.Columns.Insert(1, NuovaColonna2)
        GrigliaCodiciABarre.Visible = True
        GrigliaCodiciABarre.ClearSelection()

    End Sub

    ''' <summary>
    ''' Clears the selection on the other three grids so only this grid shows one. It then deletes
    ''' the current row when the click landed on the image column. The removal only edits the grid
    ''' and sets Modificato; no database call happens here.
    ''' </summary>
    Private Sub GrigliaCodiciABarre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaCodiciABarre.Click

        ' With On Error Resume Next, a failing statement, for example one reading a CurrentRow
        ' that is Nothing, is skipped and the next one runs.
        On Error Resume Next

        GrigliaFornitori.ClearSelection()
        GrigliaCodiciFatturaPA.ClearSelection()
        GrigliaMagazzini.ClearSelection()

        If NoGrigliaClick = True Then
            GrigliaCodiciABarre.ClearSelection()
            Exit Sub
        End If

        NoGrigliaClick = False

        Dim punto As Point
        punto = GrigliaCodiciABarre.CurrentCellAddress

        If punto.X = 1 Then
            GrigliaCodiciABarre.Rows.RemoveAt(GrigliaCodiciABarre.CurrentRow.Index)
            ' Set after deleting, so a further Click before the next MouseDown only clears the
            ' selection instead of acting on the row that becomes current.
            NoGrigliaClick = True
            Modificato = True
        End If

        On Error GoTo 0

    End Sub

    Private Sub GrigliaCodiciABarre_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaCodiciABarre.MouseDown
        NoGrigliaClick = False
    End Sub

    ''' <summary>
    ''' A header click clears the barcode input through PulisciCampiCodiciABarre.
    ''' </summary>
    Private Sub GrigliaCodiciABarre_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaCodiciABarre.ColumnHeaderMouseClick
        PulisciCampiCodiciABarre()
    End Sub

    ''' <summary>
    ''' Rebuilding the grid drops every row with no confirmation. The change stays in the grid and
    ''' is flagged through Modificato.
    ''' </summary>
    Private Sub CancellaTuttiCodiciABarre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaTuttiCodiciABarre.Click
        DimensionaGrigliaCodiciABarre()
        Modificato = True
    End Sub

    Private Sub GrigliaCodiciABarre_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaCodiciABarre.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The hand cursor marks column 1, the delete column, as clickable.
    ''' </summary>
    Private Sub GrigliaCodiciABarre_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaCodiciABarre.CellMouseMove
        If e.ColumnIndex = 1 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Enter (code 13) submits the barcode as if the insert button were pressed. The handler does
    ''' not use the sender and event arguments passed to it.
    ''' </summary>
    Private Sub CodiceABarre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceABarre.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = 13 Then
            InserisciCodiceABarre_Click("", AcceptButton)
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order: the text must be non-empty, then no other article may have it as its
    ''' main code, then EsistenzaCodiceABarre must find it neither among additional codes nor in the
    ''' grid. Only then is the trimmed code appended as a new row.
    ''' </summary>
    Private Sub InserisciCodiceABarre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InserisciCodiceABarre.Click

        Dim MyCommand As New MySqlCommand

        If CodiceABarre.Text = "" Then
            MsgBox("Attenzione il codice a barre deve essere valorizzato!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            CodiceABarre.Focus()
            Exit Sub
        End If

        ' Example: on article ABC, typing ABC passes even though EsistenzaCodice finds it, because
        ' it equals the trimmed Codice.Text. Typing XYZ, the main code of another article, is
        ' rejected.
        If EsistenzaCodice(Trim(CodiceABarre.Text), "Articolo") = True And Trim(Codice.Text) <> Trim(CodiceABarre.Text) Then
            MsgBox("Attenzione, esiste un articolo con questo codice, impossibile inserire!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' EsistenzaCodiceABarre already shows its own message and clears the input, so this only
        ' stops.
        If EsistenzaCodiceABarre() = True Then
            Exit Sub
        End If

        GrigliaCodiciABarre.Rows.Add()
        GrigliaCodiciABarre.Rows.Item(GrigliaCodiciABarre.RowCount - 1).Cells(0).Value = Trim(CodiceABarre.Text)
        GrigliaCodiciABarre.ClearSelection()
        PulisciCampiCodiciABarre()

        Modificato = True
        CodiceABarre.Focus()

    End Sub

    ''' <summary>
    ''' Returns True when the typed barcode is already in use, after showing a message. Codes of
    ''' other articles come from the in-memory TabellaArticoli table of DataSetGenericoDiAppoggio,
    ''' not from the database, so they are only as current as that dataset.
    ''' </summary>
    Public Function EsistenzaCodiceABarre() As Boolean

        Dim Trovato As Boolean
        Dim Riga As DataRow

        Trovato = False

        ' CodiciAggiuntivi is matched with a bar on each side, so only a whole entry counts. In
        ' '|8001|8002|' the code 8001 matches but 800 does not, because '|800|' never occurs. The
        ' typed text goes untrimmed through ConvertiInStringaPerLikeSuDataSet before entering the
        ' filter.
        Dim ArticoliLetti() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%|" & ConvertiInStringaPerLikeSuDataSet(CodiceABarre.Text) & "|%'")

        If ArticoliLetti.Count > 0 Then
            ' Only the first matching article is reported, because Exit For stops after one
            ' message.
            For Each Riga In ArticoliLetti
                Trovato = True
                MsgBox("Attenzione il codice: " & Trim(CodiceABarre.Text) & " è già stato associato all'articolo: " & vbLf & vbCr & Riga("Codice") & " - " & Riga("Descrizione255") & "." & Chr(10) & Chr(13) & "Impossibile memorizzare!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                PulisciCampiCodiciABarre()
                Exit For
            Next
        End If

        ' The grid check compares the trimmed text with each row's displayed value. It has no Exit
        ' For, so each matching row raises its own message.
        If Trovato = False Then
            For I As Integer = 0 To GrigliaCodiciABarre.RowCount - 1
                If (GrigliaCodiciABarre.Rows.Item(I).Cells(0).FormattedValue = Trim(CodiceABarre.Text)) Then
                    Trovato = True
                    MsgBox("Attenzione il codice: " & CodiceABarre.Text & " è già stato associato all'articolo." & Chr(10) & Chr(13) & "Impossibile memorizzare!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                    PulisciCampiCodiciABarre()
                End If
            Next
        End If

        Return Trovato

    End Function

    ''' <summary>
    ''' Returns the Descrizione of the TabellaArticoli row whose indice matches, or an empty string
    ''' when no row exists. The numeric argument is written straight into the SQL text.
    ''' </summary>
    Public Function TrovaDescrizioneArticoloDaIndice(ByVal IndiceArticoloTMP As Long) As String

        Dim DescrizioneArticoloTMP As String = ""
        Dim MyCommand As New MySqlCommand
        Dim myReader As MySqlDataReader

        g_Comando = "Select Descrizione from TabellaArticoli where indice =  " & IndiceArticoloTMP & " "

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        myReader = MyCommand.ExecuteReader()

        If myReader.HasRows Then
            myReader.Read()
            DescrizioneArticoloTMP = myReader("Descrizione")
        End If

        myReader.Close()

        Return DescrizioneArticoloTMP

    End Function

    ''' <summary>
    ''' Same lookup as TrovaDescrizioneArticoloDaIndice, but returns the Codice column, or an empty
    ''' string when no row matches.
    ''' </summary>
    Public Function TrovaCodiceArticoloDaIndice(ByVal IndiceArticoloTMP As Long) As String

        Dim CodiceArticoloTMP As String = ""
        Dim MyCommand As New MySqlCommand
        Dim myReader As MySqlDataReader

        g_Comando = "Select Codice from TabellaArticoli where indice =  " & IndiceArticoloTMP & " "

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        myReader = MyCommand.ExecuteReader()

        If myReader.HasRows Then
            myReader.Read()
            CodiceArticoloTMP = myReader("Codice")
        End If

        myReader.Close()

        Return CodiceArticoloTMP

    End Function

#Region "Metodi"

    ''' <summary>
    ''' Reloads the current article's FatturaPA codes from TabellaCodiciFatturaPA and binds them to
    ''' the grid. Val turns an empty or non-numeric Indice.Text into 0, so the rows loaded are then
    ''' those whose IndiceArticoloAssociatoOK is 0.
    ''' </summary>
    Public Sub AggiornaGrigliaCodiciFatturaPA()

        Dim SelectComando2 As String

        GrigliaCodiciFatturaPA.Visible = False
        GrigliaCodiciFatturaPA.DataSource = Nothing
        GrigliaCodiciFatturaPA.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaCodiciFatturaPA.CurrentCell = Nothing
        GrigliaCodiciFatturaPA.ColumnCount = 0
        GrigliaCodiciFatturaPA.Refresh()
        GrigliaCodiciFatturaPA.AutoGenerateColumns = False

        SelectComando2 = "Select * From TabellaCodiciFatturaPA WHERE IndiceArticoloAssociatoOK = " & Val(Indice.Text) & ""
        Try

            Dim DataSet2 As New DataSet
            Dim ColonnaCodice As DataGridViewTextBoxColumn
            Dim ColonnaDescrizione As DataGridViewTextBoxColumn
            Dim ColonnaIndiceArticolo As DataGridViewTextBoxColumn
            Dim DataAdapter2 As New MySqlDataAdapter(SelectComando2, ConnessioneDB)
            Dim Immagine As DataGridViewImageColumn
            Dim ColonnaValoreCodice As DataGridViewTextBoxColumn

            DataAdapter2.Fill(DataSet2, "TabellaCodiciFatturaPA")

            ' The column order is fixed and used elsewhere: 0 is the row indice and 1 the article
            ' index (both hidden below), 2 is the code, 3 the value and 4 the delete image. The
            ' Click handler reads cells 0, 2 and 3 and deletes on column 4.
            ColonnaDescrizione = New DataGridViewTextBoxColumn
            ColonnaDescrizione.DataPropertyName = "Indice"
            ColonnaDescrizione.HeaderText = "Indice"
            ColonnaDescrizione.Name = "Indice"
            Dim Indice As Integer = 1

            ColonnaIndiceArticolo = New DataGridViewTextBoxColumn
            ColonnaIndiceArticolo.DataPropertyName = "IndiceArticoloAssociatoOK"
            ColonnaIndiceArticolo.HeaderText = "IndiceArticoloAssociatoOK"
            ColonnaIndiceArticolo.Name = "IndiceArticoloAssociatoOK"

            ColonnaCodice = New DataGridViewTextBoxColumn
            ColonnaCodice.DataPropertyName = "CodiceFatturaPA"
            ColonnaCodice.HeaderText = "Codice"
            ColonnaCodice.Name = "CodiceFatturaPA"
            ' The code and value columns take the widths of their input boxes.
            ColonnaCodice.Width = CodiceFatturaPA.Width

            ColonnaValoreCodice = New DataGridViewTextBoxColumn
            ColonnaValoreCodice.DataPropertyName = "ValoreCodiceFatturaPA"
            ColonnaValoreCodice.HeaderText = "Valore"
            ColonnaValoreCodice.Name = "ValoreCodiceFatturaPA"
            ColonnaValoreCodice.Width = ValoreCodiceFatturaPA.Width

            Immagine = New DataGridViewImageColumn
            Immagine.Image = PulsantePerImmagine.Image
            Immagine.DataPropertyName = ""
            Immagine.HeaderText = ""
            Immagine.Name = ""
            Immagine.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Immagine.Width = CancellaTuttiCodiciFatturaPA.Width

            GrigliaCodiciFatturaPA.Columns.Insert(0, ColonnaDescrizione)
            GrigliaCodiciFatturaPA.Columns.Insert(1, ColonnaIndiceArticolo)
            GrigliaCodiciFatturaPA.Columns.Insert(2, ColonnaCodice)
            GrigliaCodiciFatturaPA.Columns.Insert(3, ColonnaValoreCodice)
            GrigliaCodiciFatturaPA.Columns.Insert(4, Immagine)

            ' The columns are inserted before binding. With AutoGenerateColumns off, only these
            ' five columns appear, each filled through its DataPropertyName.
            GrigliaCodiciFatturaPA.DataSource = DataSet2
            GrigliaCodiciFatturaPA.DataMember = "TabellaCodiciFatturaPA"

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        Finally

        End Try

        ' Hiding and sort settings run after the Try, on the columns inserted inside it. Column 2
        ' keeps its default sort mode, so clicking its header can re-sort the rows.
        GrigliaCodiciFatturaPA.Columns(0).Visible() = False
        GrigliaCodiciFatturaPA.Columns(1).Visible() = False

        GrigliaCodiciFatturaPA.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaCodiciFatturaPA.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaCodiciFatturaPA.Visible = True
        GrigliaCodiciFatturaPA.ClearSelection()

    End Sub

    ''' <summary>
    ''' Loads the clicked row's indice, code and value into the edit fields, then deletes the row
    ''' when the click was on column 4. CancellaCodiceFatturaPA reads IndiceCodiceFatturaPA, so the
    ''' fields must be filled before it is called.
    ''' </summary>
    Private Sub GrigliaCodiciFatturaPA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaCodiciFatturaPA.Click

        On Error Resume Next

        GrigliaFornitori.ClearSelection()
        GrigliaCodiciABarre.ClearSelection()
        GrigliaMagazzini.ClearSelection()

        If NoGrigliaClick = True Then
            GrigliaCodiciFatturaPA.ClearSelection()
            Exit Sub
        End If

        IndiceCodiceFatturaPA.Text = GrigliaCodiciFatturaPA.Rows(GrigliaCodiciFatturaPA.CurrentRow.Index).Cells(0).FormattedValue
        CodiceFatturaPA.Text = GrigliaCodiciFatturaPA.Rows(GrigliaCodiciFatturaPA.CurrentRow.Index).Cells(2).FormattedValue
        ValoreCodiceFatturaPA.Text = GrigliaCodiciFatturaPA.Rows(GrigliaCodiciFatturaPA.CurrentRow.Index).Cells(3).FormattedValue
        NoGrigliaClick = False

        Dim punto As Point
        punto = GrigliaCodiciFatturaPA.CurrentCellAddress

        If punto.X() = 4 Then
            CancellaCodiceFatturaPA()
            CodiceFatturaPA.Focus()
            ' CancellaCodiceFatturaPA has rebuilt the grid. The flag stops a Click before the next
            ' MouseDown from loading a row again.
            NoGrigliaClick = True
        End If

        On Error GoTo 0

    End Sub

    Private Sub GrigliaCodiciFatturaPA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaCodiciFatturaPA.MouseDown
        NoGrigliaClick = False
    End Sub

    ''' <summary>
    ''' Escape (code 27) discards the loaded code and returns focus to the code box for a new entry.
    ''' </summary>
    Private Sub GrigliaCodiciFatturaPA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaCodiciFatturaPA.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = 27 Then
            PulisciCampiCodiciFatturaPA()
            CodiceFatturaPA.Focus()
        End If

    End Sub

    ''' <summary>
    ''' When rows are selected, ClickDaSelezione receives the Click handler as a callback. When the
    ''' selection is empty, the edit fields are cleared unless SelezioneInSpostamento returns True
    ''' for this grid.
    ''' </summary>
    Private Sub GrigliaCodiciFatturaPA_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaCodiciFatturaPA.SelectionChanged
        If GrigliaCodiciFatturaPA.SelectedRows.Count > 0 Then
            ClickDaSelezione(GrigliaCodiciFatturaPA, Sub() GrigliaCodiciFatturaPA_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(GrigliaCodiciFatturaPA) Then
            PulisciCampiCodiciFatturaPA()
        End If
    End Sub

    ''' <summary>
    ''' Enter is suppressed so the grid does not move to the next row. Delete asks to remove the
    ''' code whose indice sits in IndiceCodiceFatturaPA, the last one loaded from the grid.
    ''' </summary>
    Private Sub GrigliaCodiciFatturaPA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaCodiciFatturaPA.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If

        If e.KeyCode = Keys.Delete Then
            CancellaCodiceFatturaPA()
        End If

    End Sub

    Private Sub GrigliaCodiciFatturaPA_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaCodiciFatturaPA.ColumnHeaderMouseClick
        PulisciCampiCodiciFatturaPA()
    End Sub

    ''' <summary>
    ''' Deletes one FatturaPA code straight from the database, unlike barcodes, which are only
    ''' removed from the grid. A Val of 0 for IndiceCodiceFatturaPA.Text, an empty box included,
    ''' means no row is loaded. After the DELETE the grid is rebuilt and the fields are cleared.
    ''' </summary>
    Public Sub CancellaCodiceFatturaPA()

        Dim MyCommand As New MySqlCommand

        If Val(IndiceCodiceFatturaPA.Text) = 0 Then
            MsgBox("Attenzione selezionare il codice da cancellare!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Answering No clears the grid selection, which through SelectionChanged can also clear
        ' the fields.
        If (MsgBox("Attenzione cancellare il codice selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
            GrigliaCodiciFatturaPA.ClearSelection()
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaCodiciFatturaPA where indice = " & Val(IndiceCodiceFatturaPA.Text)

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        MyCommand.ExecuteNonQuery()

        MyCommand.Dispose()

        AggiornaGrigliaCodiciFatturaPA()

        PulisciCampiCodiciFatturaPA()

    End Sub

    ''' <summary>
    ''' Deletes every FatturaPA code of the article after confirmation, and logs it unless
    ''' g_DisabilitaLogOperazioni is set. The DELETE matches CodiceArticoloAssociato against the
    ''' trimmed Codice.Text, while the grid is loaded by IndiceArticoloAssociatoOK.
    ''' </summary>
    Private Sub CancellaTuttiCodiciFatturaPA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaTuttiCodiciFatturaPA.Click

        Dim MyCommand As New MySqlCommand

        If GrigliaCodiciFatturaPA.RowCount = 0 Then
            MsgBox("Nessun codice da cancellare!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            PulisciCampiCodiciFatturaPA()
            Exit Sub
        End If

        If (MsgBox("Attenzione, cancellare tutti i codici per la FatturaPA associati all'articolo " & Descrizione.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
            PulisciCampiCodiciFatturaPA()
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaCodiciFatturaPA WHERE CodiceArticoloAssociato = @CodiceArticoloAssociato"

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB
        MyCommand.Parameters.AddWithValue("@CodiceArticoloAssociato", Trim(Codice.Text))

        MyCommand.ExecuteNonQuery()

        MyCommand.Dispose()

        AggiornaGrigliaCodiciFatturaPA()

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione multipla codici per FatturaPA (Articolo: " & Codice.Text & " - " & Descrizione.Text & ")", False)
        End If

    End Sub

    Private Sub GrigliaCodiciFatturaPA_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaCodiciFatturaPA.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The hand cursor marks column 4, the delete image, as clickable.
    ''' </summary>
    Private Sub GrigliaCodiciFatturaPA_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaCodiciFatturaPA.CellMouseMove
        If e.ColumnIndex = 4 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from the code box to the value box and is marked handled, so it is not
    ''' processed as a typed character. Every other key passes through unchanged.
    ''' </summary>
    Private Sub CodiceFatturaPA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceFatturaPA.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = 13 Then
            ValoreCodiceFatturaPA.Focus()
        End If

        Dim delatascii As Integer = [Convert].ToInt32(e.KeyChar)

        If delatascii <> 13 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Enter in the value box calls InserisciCodiceFatturaPA_Click, completing the code-then-value
    ''' sequence started in CodiceFatturaPA_KeyPress.
    ''' </summary>
    Private Sub ValoreCodiceFatturaPA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ValoreCodiceFatturaPA.KeyPress

        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = 13 Then
            InserisciCodiceFatturaPA_Click("", AcceptButton)
        End If

    End Sub

#End Region

End Class
