' Keeps the table of document types in TabellaTipiDiDocumenti up to date from a Windows form. Key
' handlers move focus through the entry fields, and Enter on the last field starts the save.
' Inserisci_Click checks the input, then runs an UPDATE or an INSERT depending on whether the
' index in IndiceSelezione matches a stored row, and afterwards refreshes and reselects the grid.
' Every query uses the shared connection ConnessioneDB and the shared text g_Comando, so each
' helper call overwrites whatever SQL was built before it. IndiceSelezione holds the selection
' state: zero means a new record and any other value means an existing one.
Imports MySql.Data.MySqlClient

Partial Public Class F_TabellaDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asc(e.KeyChar) can be compared with Keys.Enter and Keys.Escape because those enum values, 13
    ''' and 27, equal the character codes of carriage return and escape. Enter moves focus to Serie
    ''' and Escape clears the form.
    ''' </summary>
    Private Sub Documento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Documento.KeyPress

        Select Case Asc(e.KeyChar)
            Case Keys.Enter
                Serie.Focus()
            Case Keys.Escape
                PulisciCampi()
        End Select

        ' Only the carriage return is marked handled, which stops the default Enter beep. Escape
        ' and typed characters keep their normal processing.
        e.Handled = (e.KeyChar = Chr(13))

    End Sub

    ''' <summary>
    ''' Same pattern as Documento: Enter moves on to Gruppo.
    ''' </summary>
    Private Sub Serie_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Serie.KeyPress
        Select Case Asc(e.KeyChar)
            Case Keys.Enter
                Gruppo.Focus()
            Case Keys.Escape
                PulisciCampi()
        End Select

        e.Handled = (e.KeyChar = Chr(13))
    End Sub

    ''' <summary>
    ''' Same pattern: Enter moves on to ModelloDocumento.
    ''' </summary>
    Private Sub Gruppo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Gruppo.KeyPress
        Select Case Asc(e.KeyChar)
            Case Keys.Enter
                ModelloDocumento.Focus()
            Case Keys.Escape
                PulisciCampi()
        End Select

        e.Handled = (e.KeyChar = Chr(13))
    End Sub

    ''' <summary>
    ''' Attached to ModelloDocumento, the last field in the chain. Enter saves by calling
    ''' Inserisci_Click directly. Unlike the other handlers, this one does not set e.Handled.
    ''' </summary>
    Private Sub ReportStampa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ModelloDocumento.KeyPress

        Select Case Asc(e.KeyChar)
            Case Keys.Enter
                Inserisci_Click("", AcceptButton)
            Case Keys.Escape
                PulisciCampi()
        End Select

    End Sub

    ''' <summary>
    ''' Validates the form, writes the record, then rebuilds the grid and restores its scroll
    ''' position and selection. Each failed check shows a message and exits before any database
    ''' write.
    ''' </summary>
    Private Sub Inserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inserisci.Click
        Dim Trovato As Boolean
        Dim CodiceDaSelezionare As String = ""
        Dim RigaDoveMeSelezionato As Boolean
        Dim CmdMySql As New MySqlCommand
        Dim RdMySql As MySqlDataReader

        If Trim(Codice.Text) = "" Then
            MsgBox("Attenzione il codice documento deve essere valorizzato!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        ' UCase makes these reserved-code checks case-insensitive, so "inv" is rejected the same
        ' way as "INV".
        If UCase(Codice.Text) = "INV" Then
            MsgBox("Attenzione il codice 'INV' è utilizzato per l'inventario, impossibile memorizzare!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        If UCase(Codice.Text) = "SP" Then
            MsgBox("Attenzione il codice 'SP' è utilizzato per la scheda produzione, impossibile memorizzare!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        If UCase(Codice.Text) = "INT" Then
            MsgBox("Attenzione il codice 'INT' è utilizzato per la scheda assistenza, impossibile memorizzare!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        If UCase(Codice.Text) = "RIP" Then
            MsgBox("Attenzione il codice 'INT' è utilizzato per la scheda assistenza, impossibile memorizzare!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If

        If UCase(Codice.Text) = "SPA" Then
            MsgBox("Attenzione il codice 'SPA' è utilizzato per lo spostamento articoli tra magazzini, impossibile memorizzare!", MsgBoxStyle.Critical)
            Codice.Focus()
            Exit Sub
        End If


        If Trim(Documento.Text) = "" Then
            MsgBox("Attenzione inserire il nome del documento!", MsgBoxStyle.Critical)
            Documento.Focus()
            Exit Sub
        End If

        If Trim(FormatoStampa.Text) = "" Then
            MsgBox("Attenzione selezionare il formato di stampa!", MsgBoxStyle.Critical)
            FormatoStampa.Focus()
            Exit Sub
        End If


        ' EsistenzaCodice shows its own message and returns True only when the code belongs to a
        ' row other than the one being edited. Here only focus needs moving.
        Trovato = EsistenzaCodice(Val(IndiceSelezione.Text), Codice.Text)
        If Trovato = True Then
            Codice.Focus()
            Exit Sub
        End If


        ' A type can be deactivated only while TabellaDocumenti holds no documents with this name
        ' and series. On refusal the whole form is cleared instead of refocused.
        If Attivo.Checked = False And EsistenzaDocumenti(Documento.Text, Serie.Text) = True Then
            MsgBox("Impossibile disattivare il tipo di documento in quanto è stato utilizzato!", MsgBoxStyle.Critical)
            PulisciCampi()
            Exit Sub
        End If

        If Tipologia.Text = "Ricevuta Fiscale" And FormatoStampa.Text = "A4 - Completo" Then
            MsgBox("Attenzione! Non è possibile selezionare il formato di stampa ""A4 - Completo"" per le ricevute fiscali.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Only the first four characters are compared, so "TD17 ..." passes and "TD01 ..." is
        ' rejected for Integrazione. An empty value passes.
        If Tipologia.Text = "Integrazione" And TipoDocumentoFatturaElettronica.Text <> "" And Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) <> "TD16" And Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) <> "TD17" And Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) <> "TD18" And Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) <> "TD19" And Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) <> "TD22" And Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) <> "TD23" Then
            MsgBox("Attenzione! La tipologia di fattura elettronica selezionata non corretta per la tipologia ""Integrazione""!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' This is only a warning. vbDefaultButton2 makes No the default answer, so pressing Enter
        ' cancels the save.
        If (CreaCredito.Checked = True Or CreaDebito.Checked = True) And RegistroIva.Text = "" Then
            Dim Risp As MsgBoxResult = MsgBox("Attenzione! Non è stato selezionato alcun registro iva, continuare ugualmente?", vbQuestion + vbYesNo + vbDefaultButton2)
            If Risp = vbNo Then
                RegistroIva.Focus()
                Exit Sub
            End If
        End If


        ' The scroll position is saved before AggiornaGriglia reloads the rows, so the view can be
        ' restored afterwards.
        g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex

        ' If a row with this index exists, the code updates it. Otherwise it inserts a new row.
        ' Val turns empty or non-numeric text into 0.
        g_Comando = "Select Predefinito FROM TabellaTipiDiDocumenti where indice = " & Val(IndiceSelezione.Text) & " "
        CmdMySql.CommandText = g_Comando
        CmdMySql.Connection = ConnessioneDB
        RdMySql = CmdMySql.ExecuteReader
        If RdMySql.HasRows = True Then
            ' The reader is closed before exiting, so the connection is not left with an open
            ' reader.
            Dim Risp As MsgBoxResult = MsgBox("Attenzione modificare il documento selezionato?", vbYesNo + vbQuestion)
            If Risp = vbNo Then
                RdMySql.Close()
                Exit Sub
            End If

            ' Read moves onto the found row so that Predefinito can be inspected.
            RdMySql.Read()

            g_Comando = "UPDATE TabellaTipiDiDocumenti SET "
            g_Comando = g_Comando & "Codice = '" & ConvertiInStringa(Codice.Text) & "', "
            g_Comando = g_Comando & "Documento = '" & ConvertiInStringa(Documento.Text) & "', "
            g_Comando = g_Comando & "Serie = '" & ConvertiInStringa(Serie.Text) & "', "
            g_Comando = g_Comando & "Gruppo = '" & ConvertiInStringa(Gruppo.Text) & "', "
            g_Comando = g_Comando & "ModelloDocumento = '" & ConvertiInStringa(ModelloDocumento.Text) & "', "


            ' Predefinito is written only when it is null, and then set to 0. An existing value is
            ' left untouched. CheckState.GetHashCode yields the enum's integer value: Unchecked is
            ' 0 and Checked is 1.
            If IsDBNull(RdMySql.Item("Predefinito")) = True Then
                g_Comando = g_Comando & "Attivo = " & Attivo.CheckState.GetHashCode & ", "
                g_Comando = g_Comando & "Predefinito = 0, "
            Else
                g_Comando = g_Comando & "Attivo = " & Attivo.CheckState.GetHashCode & ", "
            End If


            g_Comando = g_Comando & "FormatoStampa = '" & ConvertiInStringa(FormatoStampa.Text) & "', "
            g_Comando = g_Comando & "RegistroIva = '" & ConvertiInStringa(RegistroIva.Text) & "', "
            g_Comando = g_Comando & "TipoDocumentoFatturaElettronica = '" & ConvertiInStringa(TipoDocumentoFatturaElettronica.Text) & "' "
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezione.Text) & "; "


            ' An update keeps the current grid row, so no reselection is flagged.
            RigaDoveMeSelezionato = False
            CodiceDaSelezionare = ""


            ' The reader must be closed before the command below runs on the same connection,
            ' because a MySQL connection allows only one open reader at a time.
            RdMySql.Close()
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Modifica tipo documento (" & Codice.Text & " - " & Documento.Text & ")", False)

        Else
            ' The reader is closed before TrovaUltimoNumeroOrdinamento opens its own reader on
            ' ConnessioneDB.
            RdMySql.Close()

            g_Comando = "INSERT INTO TabellaTipiDiDocumenti (Codice, Documento, Serie, Gruppo, ModelloDocumento, Attivo, Predefinito, Ordinamento, FormatoStampa, RegistroIva, TipoDocumentoFatturaElettronica) "
            g_Comando = g_Comando & "VALUES ("

            g_Comando = g_Comando & "'" & ConvertiInStringa(Codice.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(Documento.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Serie.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Gruppo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(ModelloDocumento.Text) & "', "
            g_Comando = g_Comando & "" & Attivo.CheckState.GetHashCode & ", "
            g_Comando = g_Comando & "0, "
            ' The current g_Comando text is read before TrovaUltimoNumeroOrdinamento overwrites
            ' it, so the INSERT text survives the call. The new row goes last in the ordering: if
            ' the highest Ordinamento is 12, this row gets 13; if the table is empty, it gets 1.
            g_Comando = g_Comando & "" & TrovaUltimoNumeroOrdinamento() + 1 & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(FormatoStampa.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RegistroIva.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TipoDocumentoFatturaElettronica.Text) & "' "
            g_Comando = g_Comando & ");"

            ' Flags the new row so it is selected once the grid is refreshed.
            RigaDoveMeSelezionato = True
            CodiceDaSelezionare = Codice.Text
            If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Creazione nuova tipologia documento (" & Codice.Text & " - " & Documento.Text & ")", False)

        End If

        ' The statement from StringaScriviValoreAggiornamentoDB is appended, so it runs in the
        ' same command as the UPDATE or INSERT.
        CmdMySql.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        CmdMySql.Connection = ConnessioneDB
        CmdMySql.ExecuteNonQuery()
        CmdMySql.Dispose()

        ' Runs only after the main row has been written.
        SalvaParametriAssociatiDocumento()

        AggiornaGriglia()

        PulisciCampi()

        CaricaDatasetGenericoDiAppoggio("TabellaTipologieDocumenti")

        ' Zero is both the default position and the "nothing to restore" value. Resetting it
        ' afterwards keeps later saves from reusing an old position.
        If g_PrimaRigaVisualizzata <> 0 Then
            Griglia.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzata
            g_PrimaRigaVisualizzata = 0
        End If

        ' After an insert, the grid scrolls to show about the last nine rows: with 20 rows the
        ' first shown is 11, and with fewer than 9 Math.Max keeps it at 0. The row whose column 1
        ' equals the code is selected, and its column 0 index is put into IndiceSelezione, which
        ' fires IndiceSelezione_TextChanged.
        If RigaDoveMeSelezionato = True And CodiceDaSelezionare <> "" Then
            Griglia.FirstDisplayedScrollingRowIndex = Math.Max(0, Griglia.RowCount - 9)
            Griglia.Rows(TrovaRigaAppenaInserita(CodiceDaSelezionare)).Selected = True
            IndiceSelezione.Text = Griglia.Rows(TrovaRigaAppenaInserita(CodiceDaSelezionare)).Cells(0).FormattedValue
            CodiceDaSelezionare = ""
        End If

        NuovoDocumento_Click("", AcceptButton)

        F_PrimoAvvio.AggiornaSituazioneDocumentiInMenuInActivated = True
        Codice.Focus()
    End Sub

    ''' <summary>
    ''' Returns the highest Ordinamento among rows with Indice greater than 0 by reading the first
    ''' row of a descending sort. It returns 0 when there are no such rows or the top value is null.
    ''' It overwrites g_Comando.
    ''' </summary>
    Function TrovaUltimoNumeroOrdinamento() As Integer
        Dim CmdMySql As New MySqlCommand
        Dim RdMySql As MySqlDataReader
        Dim UltimoNumero As Integer = 0

        g_Comando = "Select Ordinamento FROM TabellaTipiDiDocumenti where Indice > 0 ORDER BY Ordinamento DESC "
        CmdMySql.CommandText = g_Comando
        CmdMySql.Connection = ConnessioneDB
        RdMySql = CmdMySql.ExecuteReader
        If RdMySql.HasRows = True Then
            RdMySql.Read()
            If IsDBNull(RdMySql.Item("Ordinamento")) = False Then
                UltimoNumero = RdMySql.Item("Ordinamento")
            End If
        End If
        RdMySql.Close()

        Return UltimoNumero
    End Function

    ''' <summary>
    ''' Scans the grid from the top for the first row whose column 1 shows the given code. If no row
    ''' matches, it returns 0, so callers then act on the first row.
    ''' </summary>
    Public Function TrovaRigaAppenaInserita(ByVal CodiceTMP As String) As Integer
        Dim Indice As Integer
        Dim IndiceTMP As Integer = 0

        For Indice = 0 To Griglia.RowCount - 1
            If Griglia.Rows(Indice).Cells(1).FormattedValue = CodiceTMP Then
                IndiceTMP = Indice
                Exit For
            End If
        Next

        Return IndiceTMP
    End Function


    ''' <summary>
    ''' Returns the index of the first selected grid row, or 0 when no row is selected.
    ''' </summary>
    Public Function TrovaRigaSelezionata() As Integer

        Dim Indice As Integer
        Dim IndiceTMP As Integer = 0


        For Indice = 0 To Griglia.RowCount - 1
            If Griglia.Rows(Indice).Selected = True Then

                Griglia.Rows(Indice).Selected = True
                IndiceTMP = Indice
                Exit For
            End If
        Next

        Return IndiceTMP

    End Function

    ''' <summary>
    ''' Only the first row with this code is examined. A conflict exists when that row's Indice
    ''' differs from the one passed in. Editing a row without changing its code is therefore
    ''' accepted, while a new entry passed as 0 conflicts with any stored row that has the code.
    ''' </summary>
    Function EsistenzaCodice(ByVal Indice As Integer, ByVal Codice As String) As Boolean
        Dim CmdMySql As New MySqlCommand
        Dim RdMySql As MySqlDataReader
        Dim Trovato As Boolean = False

        g_Comando = "Select Indice FROM TabellaTipiDiDocumenti where codice = '" & ConvertiInStringa(Codice) & "' "
        CmdMySql.CommandText = g_Comando
        CmdMySql.Connection = ConnessioneDB
        RdMySql = CmdMySql.ExecuteReader
        If RdMySql.HasRows = True Then
            RdMySql.Read()

            If RdMySql.Item("Indice") <> Indice Then
                Trovato = True
                MsgBox("Attenzione codice documento già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
            End If
        End If
        RdMySql.Close()

        Return Trovato
    End Function
    ''' <summary>
    ''' Same rule as EsistenzaCodice, applied to the name and series pair and with its own message.
    ''' </summary>
    Function EsistenzaDocumento(ByVal Indice As Integer, ByVal Documento As String, ByVal Serie As String) As Boolean
        Dim CmdMySql As New MySqlCommand
        Dim RdMySql As MySqlDataReader
        Dim Trovato As Boolean = False

        g_Comando = "Select Indice FROM TabellaTipiDiDocumenti where Documento = '" & ConvertiInStringa(Documento) & "' and serie = '" & ConvertiInStringa(Serie) & "'"
        CmdMySql.CommandText = g_Comando
        CmdMySql.Connection = ConnessioneDB
        RdMySql = CmdMySql.ExecuteReader
        If RdMySql.HasRows = True Then
            RdMySql.Read()

            If RdMySql.Item("Indice") <> Indice Then
                Trovato = True
                MsgBox("Attenzione documento già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
            End If
        End If
        RdMySql.Close()

        Return Trovato
    End Function

    ''' <summary>
    ''' Checks TabellaDocumenti for any document stored with this type name and series. It returns
    ''' True on the first match and shows no message; the caller decides what to report.
    ''' </summary>
    Function EsistenzaDocumenti(ByVal Documento As String, ByVal Serie As String) As Boolean
        Dim CmdMySql As New MySqlCommand
        Dim RdMySql As MySqlDataReader
        Dim Trovato As Boolean = False

        g_Comando = "Select Indice FROM TabellaDocumenti where TipoDocumento = '" & ConvertiInStringa(Documento) & "' and SerieDocumento = '" & ConvertiInStringa(Serie) & "'"
        CmdMySql.CommandText = g_Comando
        CmdMySql.Connection = ConnessioneDB
        RdMySql = CmdMySql.ExecuteReader
        If RdMySql.HasRows = True Then
            RdMySql.Read()

            Trovato = True

        End If
        RdMySql.Close()

        Return Trovato
    End Function

    ''' <summary>
    ''' "Blocca" disables the ten group boxes and "Sblocca" enables them. Any other string changes
    ''' nothing.
    ''' </summary>
    Sub BloccaSbloccaBox(ByVal CosaFare As String)

        Select Case CosaFare

            Case "Blocca"
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                GroupBox7.Enabled = False
                GroupBox9.Enabled = False
                GroupBox13.Enabled = False
                GroupBox10.Enabled = False
                GroupBox6.Enabled = False
                GroupBox5.Enabled = False
                GroupBoxTipologiaTotali.Enabled = False
                GroupBox8.Enabled = False
            Case "Sblocca"
                GroupBox1.Enabled = True
                GroupBox2.Enabled = True
                GroupBox7.Enabled = True
                GroupBox9.Enabled = True
                GroupBox13.Enabled = True
                GroupBox10.Enabled = True
                GroupBox6.Enabled = True
                GroupBox5.Enabled = True
                GroupBoxTipologiaTotali.Enabled = True
                GroupBox8.Enabled = True

        End Select


    End Sub

    ''' <summary>
    ''' Switches the form between insert and edit mode whenever the selected index changes. Document
    ''' parameters are cleared first in both cases. On Error Resume Next makes grid errors, such as
    ''' selecting on an empty grid, skip the failing statement instead of stopping the handler.
    ''' </summary>
    Private Sub IndiceSelezione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiceSelezione.TextChanged

        On Error Resume Next

        PulisciParametriDocumento()

        ' Zero, empty or non-numeric text means insert mode: the key fields are re-enabled and
        ' deletion is disabled. Edit mode does not disable those fields here.
        If Val(IndiceSelezione.Text) = 0 Then
            Inserisci.Text = "Inserisci"
            Griglia.ClearSelection()
            Codice.Enabled = True
            Documento.Enabled = True
            Serie.Enabled = True
            Gruppo.Enabled = True
            CancellaTipoDocumento.Enabled = False
        Else
            Inserisci.Text = "Modifica"
            Griglia.Rows(TrovaRowSelezionata(Val(IndiceSelezione.Text))).Selected = True
            CancellaTipoDocumento.Enabled = True
        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Looks up the grid row whose column 0 shows the given index. It returns 0 when nothing
    ''' matches. Errors are suppressed for the whole scan.
    ''' </summary>
    Public Function TrovaRowSelezionata(ByVal IndiceTMP As Integer) As Integer
        On Error Resume Next
        Dim i As Integer
        Dim Riga As Integer = 0

        For i = 0 To Griglia.RowCount - 1
            If Griglia.Rows(i).Cells(0).FormattedValue = IndiceTMP Then
                Riga = i
                Exit For
            End If
        Next


        On Error GoTo 0
        Return Riga
    End Function

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the Gruppo list with distinct non-empty groups already stored, in sorted order. The
    ''' typed text is saved and restored around Items.Clear. Because errors are suppressed, a
    ''' failing query leaves the list empty but keeps the text.
    ''' </summary>
    Sub CaricaGruppi()
        On Error Resume Next

        Dim CmdMySql As New MySqlCommand
        Dim RdMySql As MySqlDataReader

        Dim Tmp As String

        Tmp = Gruppo.Text
        Gruppo.Text = ""
        Gruppo.Items.Clear()
        Gruppo.Text = Tmp

        g_Comando = "Select Gruppo FROM TabellaTipiDiDocumenti WHERE Gruppo <> '' group by Gruppo order by Gruppo "
        CmdMySql.CommandText = g_Comando
        CmdMySql.Connection = ConnessioneDB
        RdMySql = CmdMySql.ExecuteReader
        If RdMySql.HasRows = True Then
            Do While RdMySql.Read
                Gruppo.Items.Add(RdMySql.Item("Gruppo"))
            Loop
        End If

        RdMySql.Close()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same approach as CaricaGruppi, applied to the distinct stored series.
    ''' </summary>
    Sub CaricaSerie()
        On Error Resume Next

        Dim CmdMySql As New MySqlCommand
        Dim RdMySql As MySqlDataReader

        Dim Tmp As String

        Tmp = Serie.Text
        Serie.Text = ""
        Serie.Items.Clear()
        Serie.Text = Tmp

        g_Comando = "Select Serie FROM TabellaTipiDiDocumenti WHERE Serie <> '' group by Serie order by Serie "
        CmdMySql.CommandText = g_Comando
        CmdMySql.Connection = ConnessioneDB
        RdMySql = CmdMySql.ExecuteReader
        If RdMySql.HasRows = True Then
            Do While RdMySql.Read
                Serie.Items.Add(RdMySql.Item("Serie"))
            Loop
        End If

        RdMySql.Close()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same approach as CaricaGruppi, applied to the distinct stored document names.
    ''' </summary>
    Sub CaricaDocumenti()
        On Error Resume Next

        Dim CmdMySql As New MySqlCommand
        Dim RdMySql As MySqlDataReader

        Dim Tmp As String

        Tmp = Documento.Text
        Documento.Text = ""
        Documento.Items.Clear()
        Documento.Text = Tmp

        g_Comando = "Select Documento FROM TabellaTipiDiDocumenti WHERE Documento <> '' group by Documento order by Documento "
        CmdMySql.CommandText = g_Comando
        CmdMySql.Connection = ConnessioneDB
        RdMySql = CmdMySql.ExecuteReader
        If RdMySql.HasRows = True Then
            Do While RdMySql.Read
                Documento.Items.Add(RdMySql.Item("Documento"))
            Loop
        End If
        RdMySql.Close()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Returns True when at least one row in TabellaDocumenti has this CodiceDocumento. HasRows
    ''' alone decides the result, so no row is read.
    ''' </summary>
    Function CreatiDocumentiConTipoDocumento(ByVal CodiceDocumento As String) As Boolean
        Dim CmdMySql As New MySqlCommand
        Dim RdMySql As MySqlDataReader
        Dim TrovatoDocumento As Boolean = False

        g_Comando = "Select Indice FROM TabellaDocumenti WHERE CodiceDocumento = '" & ConvertiInStringa(CodiceDocumento) & "' "
        CmdMySql.CommandText = g_Comando
        CmdMySql.Connection = ConnessioneDB
        RdMySql = CmdMySql.ExecuteReader

        If RdMySql.HasRows = True Then
            TrovatoDocumento = True
        End If
        RdMySql.Close()

        Return TrovatoDocumento
    End Function


End Class
