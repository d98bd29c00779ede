' Backs an item record form. A manual stock correction is written as a movement row before the
' balance is updated. Per-warehouse quantities from the grid are saved onto the item row, and
' bill-of-materials components are copied from another composite item. Combo lists are filled from
' the cached DataSetGenericoDiAppoggio tables. Typing a code and pressing Enter finds an item by
' main or additional code, and writing the found index into Indice lets Indice_TextChanged switch
' the form between its create and edit states.
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms


Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared after a new blank item is prepared; while True, NuovoArticolo_Click asks
    ''' VerificaModificato before discarding the current data.
    ''' </summary>
    Dim Modificato As Boolean
    Dim RegistrazioneCompletata As Boolean
    Dim NoMSGConfermaOperazione As Boolean
    Dim ArticoloCreato As Boolean
    Dim ArticoloModificato As Boolean
    Dim ArticoloCancellato As Boolean
    Public MovimentiArticoloModificati As Boolean

    Friend WithEvents UM As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva As System.Windows.Forms.ComboBox
    Friend WithEvents ValoreIva As System.Windows.Forms.TextBox
    Friend WithEvents Giacenza As System.Windows.Forms.TextBox
    Friend WithEvents NonMovimentaMagazzino As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxLotti As System.Windows.Forms.GroupBox
    Friend WithEvents NumeroLotto As System.Windows.Forms.TextBox
    Friend WithEvents ScadenzaLotto As System.Windows.Forms.TextBox
    Friend WithEvents ModificaQuantitaManualmente As System.Windows.Forms.Button
    Friend WithEvents Allegati As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaArticolo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaArticolo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DuplicaArticolo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Movimenti As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Filled by CaricaUM with the same list, in the same order, as UM.
    ''' </summary>
    Friend WithEvents UMCampoCalcolato As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Records a manual stock correction as one TabellaMovimentiArticoli row with TipoMovimento
    ''' 'Manuale' and no document or party data, then calls AggiornaSaldoArticolo for the same code
    ''' and for the warehouse in g_CodiceMagazzino.
    ''' </summary>
    Sub AggiornaGiacenzaArticoloManualmente()
        Dim TipoMovimento As String
        Dim Comando As New MySqlCommand
        Me.Cursor = Cursors.WaitCursor
        Dim GiacenzaCalcolata As Double
        Dim Differenza As Double
        Dim GiacenzaInserita As Double

        ' The reference stock is fixed at 0, so a typed 5 gives Differenza 5 and a "Carica" row,
        ' and a typed -3 gives Differenza 3 and a "Scarica" row.
        GiacenzaCalcolata = 0
        GiacenzaInserita = ConvertiInNumero(Giacenza.Text)
        Differenza = Math.Abs(GiacenzaCalcolata - GiacenzaInserita)

        TipoMovimento = ""
        ' Equal values (a typed 0) leave TipoMovimento empty, so both Scarica and Carica are
        ' written as null while Qta is 0.
        If GiacenzaCalcolata > GiacenzaInserita Then
            TipoMovimento = "Scarica"
        End If

        If GiacenzaCalcolata < GiacenzaInserita Then
            TipoMovimento = "Carica"
        End If

        ' Values are positional: each of the 37 columns below is matched by one value appended in
        ' the same order, so adding or removing a column needs its value at the same place.
        g_Comando = "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, DataRiferimentoMovimentoArticoli, CodiceMagazzino, NumeroLotto, ScadenzaLotto, TotaleEvasi, TipoMovimento, DescrizioneDocumento) "
        g_Comando = g_Comando & "VALUES ("
        g_Comando = g_Comando & "0, "
        ' DateValue(Now.Date) yields today's date without a time part. It is used for both
        ' creation and modification dates, for DataDocumento and for
        ' DataRiferimentoMovimentoArticoli.
        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "Null, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Me.Codice.Text) & "',"
        g_Comando = g_Comando & "'" & ConvertiInStringa(Me.Descrizione.Text) & "',"
        g_Comando = g_Comando & "'" & ConvertiInStringa(Me.UM.Text) & "',"
        ' Str always uses a period as the decimal separator whatever the regional settings, which
        ' keeps the number valid in the SQL text. Differenza is never negative because of
        ' Math.Abs.
        g_Comando = g_Comando & "" & Str(Differenza) & ","
        g_Comando = g_Comando & "Null,"
        g_Comando = g_Comando & "Null,"
        g_Comando = g_Comando & "'',"
        g_Comando = g_Comando & "Null,"
        If TipoMovimento = "Scarica" Then
            g_Comando = g_Comando & "" & Str(Differenza) & ","
        Else
            g_Comando = g_Comando & "null,"
        End If

        If TipoMovimento = "Carica" Then
            g_Comando = g_Comando & "" & Str(Differenza) & ","
        Else
            g_Comando = g_Comando & "null,"
        End If
        g_Comando = g_Comando & "null,"
        g_Comando = g_Comando & "null,"
        g_Comando = g_Comando & "null,"
        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(g_CodiceMagazzino) & "',"
        g_Comando = g_Comando & "'',"
        g_Comando = g_Comando & "Null,"
        g_Comando = g_Comando & "Null,"
        g_Comando = g_Comando & "'Manuale', "
        g_Comando = g_Comando & "''"

        g_Comando = g_Comando & ")"

        ' The insert is executed before AggiornaSaldoArticolo is called.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        AggiornaSaldoArticolo(ConvertiInStringa(Me.Codice.Text), ConvertiInStringa(g_CodiceMagazzino))
    End Sub

    Sub AssociaMagazziniANuovoArticolo()
        Dim Comando As New MySqlCommand
        Dim Ciclo As Integer
        Dim Comando2 As String

        Comando2 = ""
        If GrigliaMagazzini.RowCount > 0 Then
            For Ciclo = 0 To GrigliaMagazzini.RowCount - 1
            Next
        End If
        If Comando2 <> "" Then
        End If
    End Sub

    Sub SalvaSituazioneMagazzini()
        Dim Comando As New MySqlCommand
        Dim Ciclo As Integer
        Dim Comando2 As String

        Comando2 = ""
        If GrigliaMagazzini.RowCount > 0 Then
            For Ciclo = 0 To GrigliaMagazzini.RowCount - 1
                Comando2 = Comando2 & "UPDATE TabellaArticoli SET "
                ' Backticks in the warehouse text are doubled so the name stays inside the quoted
                ' identifier.
                Comando2 = Comando2 & "`Magazzino" & Replace(CStr(GrigliaMagazzini.Rows(Ciclo).Cells(0).FormattedValue), "`", "``") & "` = @Quantita" & Ciclo & " "
                Comando2 = Comando2 & "WHERE Codice = @Codice;"
                ' The row index is appended to the parameter name so each statement in the batch
                ' keeps its own quantity.
                Comando.Parameters.AddWithValue("@Quantita" & Ciclo, GrigliaMagazzini.Rows(Ciclo).Cells(3).Value)
            Next
        End If
        ' An empty grid leaves the batch empty and nothing is executed. @Codice is added once here
        ' and shared by every statement.
        If Comando2 <> "" Then
            Comando.Parameters.AddWithValue("@Codice", Me.Codice.Text)
            Comando.CommandText = Comando2
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Copies every bill-of-materials row of the composite item whose index is in
    ''' g_IndiceArticoloCompostoDaCuiCopiareComponenti onto the current item. Indice must already
    ''' hold the current item's stored index, since Val of an empty box gives 0. A source index of 0
    ''' matches no rows, so nothing is inserted.
    ''' </summary>
    Sub InserisciArticoliAssociatiInDistintaBase()
        Dim ComandoSelezionaRecordsSQL As String
        Dim Comando As New MySqlCommand
        Dim DrKIT As MySqlDataReader
        Dim ComandoInserisciRecordsSQL As String

        ComandoSelezionaRecordsSQL = "Select * from TabellaDistintaBase where IndiceArticoloComposto = " & Val(g_IndiceArticoloCompostoDaCuiCopiareComponenti)
        Comando.CommandText = ComandoSelezionaRecordsSQL
        Comando.Connection = ConnessioneDB
        DrKIT = Comando.ExecuteReader
        ComandoInserisciRecordsSQL = ""
        ' All inserts are collected into one string while reading. They run only after the reader
        ' is closed, because a MySqlConnection cannot execute another command while a reader on it
        ' is open.
        If DrKIT.HasRows = True Then
            Do While DrKIT.Read
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "INSERT INTO TabellaDistintaBase (IndiceArticoloComposto, CodiceArticoloComposto, DescrizioneArticoloComposto, IndiceArticolo, CodiceArticolo, DescrizioneArticolo, UMArticolo, QuantitaArticolo, PrezzoArticolo, Ordinamento, NascondiCodiceEDescrizioneKIT, Listino) "
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "VALUES ("
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "" & Val(Me.Indice.Text) & ", "
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "'" & ConvertiInStringa(Me.Codice.Text) & "', "
                ' Descriptions longer than 255 characters are cut to their first 255 characters.
                If Len(Me.Descrizione.Text) > 255 Then
                    ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "'" & Mid(ConvertiInStringa(PulisciStringaDaCaratteriSpeciali(Me.Descrizione.Text)), 1, 255) & "', "
                Else
                    ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "'" & ConvertiInStringa(PulisciStringaDaCaratteriSpeciali(Me.Descrizione.Text)) & "', "
                End If
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "" & Val(DrKIT!IndiceArticolo) & ", "
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "'" & ConvertiInStringa(CStr(DrKIT!CodiceArticolo)) & "', "
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "'" & ConvertiInStringa(CStr(DrKIT!DescrizioneArticolo)) & "', "
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "'" & ConvertiInStringa(CStr(DrKIT!UMArticolo)) & "', "
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "" & Str(DrKIT!QuantitaArticolo) & ", "
                ' A null price stays NULL in the copy, while a null Listino below becomes an empty
                ' string.
                If IsDBNull(DrKIT!PrezzoArticolo) Then
                    ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "NULL, "
                Else
                    ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "" & Str(DrKIT!PrezzoArticolo) & ", "
                End If
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "" & DrKIT!Ordinamento & ", "
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "" & DrKIT!NascondiCodiceEDescrizioneKIT & ", "
                If Not IsDBNull(DrKIT!Listino) Then
                    ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "'" & ConvertiInStringa(CStr(DrKIT!Listino)) & "' "
                Else
                    ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & "''"
                End If
                ComandoInserisciRecordsSQL = ComandoInserisciRecordsSQL & ");"
            Loop
        End If
        DrKIT.Close()

        If ComandoInserisciRecordsSQL <> "" Then
            Comando.CommandText = ComandoInserisciRecordsSQL
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Resets the form for a new item. Clearing the copy source index means a later save has no
    ''' composite item to copy components from.
    ''' </summary>
    Private Sub NuovoArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoArticolo.Click
        If Modificato = True Then
            If Not VerificaModificato() Then Exit Sub
        End If
        PulisciCampi()
        g_DuplicaAncheComponentiArticoloComposto = False
        g_IndiceArticoloCompostoDaCuiCopiareComponenti = 0
        Modificato = False
        Me.Codice.Focus()
    End Sub

    ''' <summary>
    ''' Index 0 of the combo is a blank entry, so "no VAT code" stays selectable. On Error Resume
    ''' Next suppresses errors, such as a missing cached table, instead of raising them.
    ''' </summary>
    Sub CaricaComboCodiceIva()
        On Error Resume Next
        Dim Ciclo As Integer

        CodiceIva.Text = ""
        CodiceIva.Items.Clear()
        CodiceIva.Items.Add("")

        ValoreIva.Text = ""
        For Ciclo = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
            CodiceIva.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(Ciclo).Item("Codice"))
        Next Ciclo
        On Error GoTo 0

    End Sub

    Sub CaricaUM()
        On Error Resume Next
        Dim Ciclo As Integer

        UM.Text = ""
        UM.Items.Clear()
        UM.Items.Add("")

        UMCampoCalcolato.Text = ""
        UMCampoCalcolato.Items.Clear()
        UMCampoCalcolato.Items.Add("")

        For Ciclo = 0 To DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows.Count - 1
            UM.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows(Ciclo).Item("UM"))
            UMCampoCalcolato.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaUM").Rows(Ciclo).Item("UM"))
        Next Ciclo
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Fills three parallel combos from suppliers only (Fornitore = 1), sorted by RagioneSociale.
    ''' Position i means the same supplier in Fornitore, IndiceFornitore and CodiceFornitore, and
    ''' the blank entry at position 0 in each keeps them aligned.
    ''' </summary>
    Sub CaricaFornitori()
        Dim Riga As DataRow
        Dim RigheFornitore() As DataRow

        Fornitore.Text = ""
        Fornitore.Items.Clear()

        IndiceFornitore.Text = ""
        IndiceFornitore.Items.Clear()

        CodiceFornitore.Text = ""
        CodiceFornitore.Items.Clear()

        Fornitore.Items.Add("")

        IndiceFornitore.Items.Add("")

        CodiceFornitore.Items.Add("")

        RigheFornitore = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Fornitore = 1", "RagioneSociale")

        If RigheFornitore.Count > 0 Then

            For Each Riga In RigheFornitore

                Fornitore.Items.Add(Riga.Item("RagioneSociale").ToString)
                IndiceFornitore.Items.Add(Riga.Item("Indice"))
                CodiceFornitore.Items.Add(Riga.Item("Codice").ToString)

            Next Riga

        End If

    End Sub

    ''' <summary>
    ''' Finds the first TabellaIVA row whose code matches the selection, ignoring case, and shows
    ''' its Valore. A blank selection or no match leaves ValoreIva empty. CalcolaPrezzi runs in
    ''' every case so prices follow the new rate.
    ''' </summary>
    Private Sub CodiceIva_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceIva.SelectedIndexChanged

        On Error Resume Next
        Dim Ciclo As Integer
        ValoreIva.Text = ""
        For Ciclo = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(Ciclo).Item("Codice")) = UCase(ConvertiInStringa(CodiceIva.Text)) Then
                ValoreIva.Text = DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(Ciclo).Item("Valore")
                Exit For
            End If
        Next Ciclo
        CalcolaPrezzi()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' An index of 0 means an item not yet stored: the code is editable, the save item reads
    ''' "Crea", and features tied to a stored item are disabled. The stock box is editable only in
    ''' this state. Any other index locks the code and enables those features.
    ''' </summary>
    Private Sub Indice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indice.TextChanged

        On Error Resume Next

        If Val(Indice.Text) = 0 Then
            Codice.ReadOnly = False
            Codice.BackColor = Descrizione.BackColor
            SalvaArticolo.Text = "Crea"
            CancellaArticolo.Enabled = False
            GroupBoxCodiciABarre.Enabled = False
            GroupBoxCodiciFatturaPA.Enabled = False
            GroupBoxFornitori.Enabled = False
            DuplicaArticolo.Enabled = False
            Movimenti.Enabled = False
            LabelSpostaArticolo.Visible = False
            GroupBoxLotti.Enabled = False
            Allegati.Enabled = False
            ModificaQuantitaManualmente.Enabled = False
            Giacenza.Enabled = True
            Giacenza.BackColor = Color.White
        Else
            Codice.ReadOnly = True
            Codice.BackColor = Color.WhiteSmoke
            SalvaArticolo.Text = "Salva"
            CancellaArticolo.Enabled = True
            GroupBoxCodiciABarre.Enabled = True
            GroupBoxCodiciFatturaPA.Enabled = True
            GroupBoxFornitori.Enabled = True
            DuplicaArticolo.Enabled = True
            Movimenti.Enabled = True
            ' The move label appears only when several warehouses exist, and the lot group is
            ' enabled only when g_NessunDocumentoConGestioneLotti is False.
            If g_EsistenzaPiuMagazzini = True Then LabelSpostaArticolo.Visible = True
            If g_NessunDocumentoConGestioneLotti = False Then
                GroupBoxLotti.Enabled = True
            End If
            Allegati.Enabled = True
            ' The checkbox is read only at the moment Indice changes. Items that do not move stock
            ' cannot have their quantity corrected by hand.
            If NonMovimentaMagazzino.Checked = True Then
                ModificaQuantitaManualmente.Enabled = False
            Else
                ModificaQuantitaManualmente.Enabled = True
            End If
            Giacenza.Enabled = False
            Giacenza.BackColor = Color.WhiteSmoke
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Enter on a new item looks the code up first as a main code in the database, then as an
    ''' additional code in the cached table. Either hit loads the item through
    ''' CaricaArticolo("Indice"), and focus then moves to the end of Descrizione. Escape closes the
    ''' form only when g_AperturaConInvio is set.
    ''' </summary>
    Private Sub Codice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Codice.KeyPress
        ' This local variable hides the Codice text box inside this handler, so the box is reached
        ' through Me.Codice.
        Dim Codice As String

        Dim Chiave As Short = Asc(e.KeyChar)
        Dim Codice2 As Integer
        Dim EsisteCodiceArticolo As Boolean

        If Chiave = 13 Then

            Codice = Me.Codice.Text

            If Val(Indice.Text) = 0 Then
                EsisteCodiceArticolo = EsistenzaCodiceArticolo("Carica indice", False)
                If EsisteCodiceArticolo Then
                    CaricaArticolo("Indice")
                Else
                    EsisteCodiceArticolo = EsistenzaCodiceCodiceABarre("Carica indice")
                    If EsisteCodiceArticolo = True Then CaricaArticolo("Indice")
                End If
            End If
            Descrizione.Focus()
            Descrizione.SelectionStart = Len(Descrizione.Text)


        End If

        If Chiave = 27 And g_AperturaConInvio Then
            Me.Close()
        End If

        Codice2 = Convert.ToInt32(e.KeyChar)
        ' Marking Enter as handled stops the text box from processing it any further.
        e.Handled = (Codice2 = 13)
    End Sub

    ''' <summary>
    ''' Only Up and Down reach the VAT combo as keys. Together with the KeyPress handler that
    ''' swallows every character, this limits the value to entries already in the list.
    ''' </summary>
    Private Sub CodiceIva_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceIva.KeyDown
        If e.KeyCode <> Keys.Down And e.KeyCode <> Keys.Up Then
            e.Handled = True
        End If
    End Sub

    Private Sub CodiceIva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceIva.KeyPress
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Looks for a stored item with the typed code, and WhereConIndice excludes the current item so
    ''' a duplicate check does not match the item itself. Only the first row is read. With "Carica
    ''' indice" and a hit, fields are cleared and the found index is written into Indice, which
    ''' fires Indice_TextChanged. Other CosaFare values only report existence and leave the form
    ''' untouched.
    ''' </summary>
    Public Function EsistenzaCodiceArticolo(ByVal CosaFare As String, ByVal WhereConIndice As Boolean) As Boolean
        Dim Indice As Long
        Dim EsisteCodiceArticolo As Boolean
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader

        EsisteCodiceArticolo = False

        Indice = 0
        If WhereConIndice = True Then
            g_Comando = "Select Indice FROM TabellaArticoli where Codice = '" & ConvertiInStringa(Me.Codice.Text) & "' and Indice <> " & Val(Me.Indice.Text) & ""
        Else
            g_Comando = "Select Indice FROM TabellaArticoli where Codice = '" & ConvertiInStringa(Me.Codice.Text) & "'"
        End If
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Reader.Read()
            If CosaFare = "Carica indice" Then
                Indice = Reader("Indice")
            End If
            EsisteCodiceArticolo = True
        End If

        Reader.Close()

        ' PulisciCampi runs before the index is written, so the found index is what remains in the
        ' box afterwards.
        If Indice > 0 Then
            EsisteCodiceArticolo = True
            PulisciCampi()
            Me.Indice.Text = Indice
        End If

        Return EsisteCodiceArticolo

    End Function

    ''' <summary>
    ''' Searches only the cached TabellaArticoli, not the database. CodiciAggiuntivi holds
    ''' pipe-delimited entries, and the pattern '%|code|%' matches whole entries only:
    ''' "|800123|800124|" matches 800124 but not 80012. Rows whose main code equals the typed text
    ''' are excluded. On "Carica indice" the first match's index is written into Indice without
    ''' clearing other fields.
    ''' </summary>
    Public Function EsistenzaCodiceCodiceABarre(ByVal CosaFare As String) As Boolean
        Dim TBArticoli As DataTable
        Dim Riga As DataRow
        Dim RigheArticolo() As DataRow
        Dim EsisteCodiceArticolo As Boolean


        EsisteCodiceArticolo = False
        TBArticoli = DataSetGenericoDiAppoggio.Tables("TabellaArticoli")

        RigheArticolo = TBArticoli.Select("CodiciAggiuntivi like '%|" & ConvertiInStringaPerLikeSuDataSet(Me.Codice.Text) & "|%' and Codice <> '" & ConvertiInStringa(Me.Codice.Text) & "'")

        If RigheArticolo.Count > 0 Then
            For Each Riga In RigheArticolo
                EsisteCodiceArticolo = True
                If CosaFare = "Carica indice" Then
                    Me.Indice.Text = Riga.Item("Indice")
                End If
                Exit For
            Next Riga
        End If
        Return EsisteCodiceArticolo
    End Function

End Class
