' Shows and edits a single appointment for the appointments calendar, and saves, deletes or hands
' it back to the calendar for moving. On load it fills its lists from the calendar form, from the
' appointments table and from an in-memory table of contacts, then reads the stored appointment
' when Indice is non-zero. Choosing a contact fills the contact fields through two parallel combos
' that share the same item order. The date box, the time combo and the Ora picker are kept in
' step, so Ora.Value always carries both date and time, and that value is written to the database.
' Saving runs an INSERT or an UPDATE depending on whether Indice matches a stored row, and it sets
' a flag on the calendar form.
Imports MySql.Data.MySqlClient

Public Class F_SchedaAppuntamento
    ''' <summary>
    ''' Set while CaricaAppuntamento writes the stored code and name, so the SelectedIndexChanged
    ''' that follows does not overwrite the saved phone and e-mail with the current contact data.
    ''' </summary>
    Private NonAggiornareAnagrafica As Boolean

#Region " RESET DEI CAMPI PRESENTI SU DUE FORM - Tooltip dei campi "

	''' <summary>
	''' Clears the contact link and the contact details, but leaves the date, time, duration and
	''' texts of the appointment as they are.
	''' </summary>
	Public Sub PulisciCampiAnagrafica()
        IndiceAnagrafica.Text = ""
		CodiceAnagrafica.Text = ""
		RagioneSociale.Text = ""
		TelefonoCasa.Text = ""
		TelefonoUfficio.Text = ""
		CellularePrivato.Text = ""
		CellulareUfficio.Text = ""
		Email.Text = ""
	End Sub

#End Region

    Private Sub F_SchedaAppuntamento_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    ' As in F_EsportazioneInvioXML: the window is fixed at its size, Windows scales MinimumSize/MaximumSize
    ' with the form's font scaling (AutoScaleMode), Mono does not and cut off the edge of the window.
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        MyBase.ScaleControl(factor, specified)
        MinimumSize = Size : MaximumSize = Size
    End Sub

    ''' <summary>
    ''' The lists are filled before CaricaAppuntamento runs, so the stored values land in combos
    ''' that already hold their items. A zero or empty Indice means a new appointment, since Val("")
    ''' is 0.
    ''' </summary>
    Private Sub F_SchedaAppuntamento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Scheda Appuntamento"
        CodiceAnagrafica.BackColor = g_ColoreCampiObbligatori
        RagioneSociale.BackColor = g_ColoreCampiObbligatori
        CaricaDurata()
        CaricaGruppi()
        CaricaTipologie()
        CaricaRiferimenti()
        CaricaOraCombo()
        CaricaComboRagioneSociale()
        AggioraLabelData()
        If Val(Indice.Text) <> 0 Then CaricaAppuntamento()

        ' Runs after the appointment is loaded, so the combo shows the loaded time. The reference
        ' from the calendar form then replaces the one just read from the database.
        OraCombo.Text = Ora.Text
        Riferimento.Text = F_CalendarioAppuntamenti.Riferimento.Text

    End Sub

    ''' <summary>
    ''' Builds a caption such as "Monday, ... alle 10:30" from the long date and the picker's text.
    ''' An invalid date leaves the previous caption in place.
    ''' </summary>
    Public Sub AggioraLabelData()
        If IsDateCris(Data.Text) = False Then Return
        LabelAppuntamento.Text = FormatDateTime(DateValue(Data.Text), DateFormat.LongDate) & " alle " & Ora.Text
    End Sub

    ''' <summary>
    ''' The time slots are taken from column 1 of the calendar grid, as that column displays them.
    ''' The combo's choices therefore match the slots of the calendar.
    ''' </summary>
    Public Sub CaricaOraCombo()
        Dim I As Integer
        For I = 0 To F_CalendarioAppuntamenti.Griglia.RowCount - 1
            OraCombo.Items.Add(F_CalendarioAppuntamenti.Griglia.Rows(I).Cells(1).FormattedValue)
        Next
    End Sub

    ''' <summary>
    ''' Lists each distinct Tipologia already used in stored appointments, after a blank first item.
    ''' Empty values are skipped. With On Error Resume Next, any failure leaves the list partly
    ''' filled and raises no error.
    ''' </summary>
    Public Sub CaricaTipologie()
        On Error Resume Next
        Dim MyComando As New MySqlCommand
        Tipologia.Text = ""
        Tipologia.Items.Clear()
        Dim MyLettore As MySqlDataReader
        Dim TestoCheStavoScrivendo As String
        TestoCheStavoScrivendo = Tipologia.Text
        Tipologia.Text = ""
        Tipologia.Items.Clear()
        Tipologia.Text = TestoCheStavoScrivendo
        Tipologia.Items.Add("")

        ' GROUP BY yields one row for each distinct value, already in alphabetical order.
        g_Comando = "Select Tipologia FROM TabellaAppuntamenti WHERE Indice > 0 GROUP BY Tipologia ORDER BY Tipologia "

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        MyLettore = MyComando.ExecuteReader
        If MyLettore.HasRows = True Then
            Do While MyLettore.Read()
                If MyLettore("Tipologia") <> "" Then Tipologia.Items.Add(MyLettore("Tipologia"))
            Loop
        End If
        MyLettore.Close()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same pattern as CaricaTipologie, applied to the Gruppo column: a blank first item, then the
    ''' distinct non-empty groups in sorted order.
    ''' </summary>
    Public Sub CaricaGruppi()
        On Error Resume Next
        Dim MyComando As New MySqlCommand
        Gruppo.Text = ""
        Gruppo.Items.Clear()
        Dim MyLettore As MySqlDataReader
        Dim TestoCheStavoScrivendo As String
        TestoCheStavoScrivendo = Gruppo.Text
        Gruppo.Text = ""
        Gruppo.Items.Clear()
        Gruppo.Text = TestoCheStavoScrivendo
        Gruppo.Items.Add("")

        g_Comando = "Select Gruppo FROM TabellaAppuntamenti WHERE Indice > 0 GROUP BY Gruppo ORDER BY Gruppo "

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        MyLettore = MyComando.ExecuteReader
        If MyLettore.HasRows = True Then
            Do While MyLettore.Read()
                If MyLettore("Gruppo") <> "" Then Gruppo.Items.Add(MyLettore("Gruppo"))
            Loop
        End If
        MyLettore.Close()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The references come from the shared combo-data table, using the rows keyed to the calendar's
    ''' reference combo, in NumeroRiga order. They do not come from the appointments themselves.
    ''' </summary>
    Public Sub CaricaRiferimenti()
        On Error Resume Next
        Dim MyComando As New MySqlCommand
        Riferimento.Text = ""
        Riferimento.Items.Clear()
        Dim MyLettore As MySqlDataReader
        Dim TestoCheStavoScrivendo As String
        TestoCheStavoScrivendo = Riferimento.Text
        Riferimento.Text = ""
        Riferimento.Items.Clear()
        Riferimento.Text = TestoCheStavoScrivendo
        Riferimento.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'F_CalendarioAppuntamenti_Riferimenti' ORDER BY NumeroRiga"

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        MyLettore = MyComando.ExecuteReader
        If MyLettore.HasRows = True Then
            Do While MyLettore.Read()
                If MyLettore("Descrizione") <> "" Then Riferimento.Items.Add(MyLettore("Descrizione"))
            Loop
        End If
        MyLettore.Close()
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Offers durations as whole multiples of the calendar interval, starting at two intervals. For
    ''' example, an interval of "15" with IntervalliSuccessiviAllaSelezione = 4 gives "30 min.", "45
    ''' min.", "60 min." and "75 min.", after a blank entry that means no duration.
    ''' </summary>
    Public Sub CaricaDurata()
        Durata.Items.Clear()
        Durata.Items.Add("")

        For i As Integer = 2 To F_CalendarioAppuntamenti.IntervalliSuccessiviAllaSelezione + 1
            Durata.Items.Add(Val(F_CalendarioAppuntamenti.Intervallo.Text) * i & " min.")
        Next i

    End Sub

    ''' <summary>
    ''' Copies a stored row into the fields. No matching row leaves the fields untouched. The reader
    ''' is closed because the shared connection is also used by the other queries of this form.
    ''' </summary>
    Public Sub CaricaAppuntamento()
        Dim MyComando As New MySqlCommand

        g_Comando = "Select * FROM TabellaAppuntamenti WHERE Indice = " & Val(Indice.Text) & " "

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        Dim MyLettore As MySqlDataReader = MyComando.ExecuteReader

        If MyLettore.HasRows = True Then
            MyLettore.Read()
            Data.Text = MyLettore("Data")
            Ora.Value = MyLettore("Ora")
            Durata.Text = MyLettore("Durata")
            Tipologia.Text = MyLettore("Tipologia")
            Gruppo.Text = MyLettore("Gruppo")
            Riferimento.Text = MyLettore("Riferimento")
            ' Setting the name can select a combo item and raise
            ' RagioneSociale_SelectedIndexChanged. The flag makes that handler exit, so the
            ' contact values stored with the appointment are the ones shown.
            NonAggiornareAnagrafica = True
            CodiceAnagrafica.Text = MyLettore("Codice")
            RagioneSociale.Text = MyLettore("RagioneSociale")
            NonAggiornareAnagrafica = False
            TelefonoCasa.Text = MyLettore("TelefonoCasa")
            TelefonoUfficio.Text = MyLettore("TelefonoUfficio")
            CellularePrivato.Text = MyLettore("CellularePrivato")
            CellulareUfficio.Text = MyLettore("CellulareUfficio")
            Email.Text = MyLettore("Email")
            Descrizione.Text = MyLettore("Descrizione")
            Annotazioni.Text = MyLettore("Annotazioni")
        End If

        Call MyLettore.Close()

    End Sub

    ''' <summary>
    ''' Keeps the caption in line with any change of time, including the changes made in code by the
    ''' date and time handlers.
    ''' </summary>
    Private Sub Ora_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ora.ValueChanged
        AggioraLabelData()
    End Sub

    ''' <summary>
    ''' Enter is swallowed so it does not act on the form. The date is only normalised when the box
    ''' loses focus.
    ''' </summary>
    Private Sub Data_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Data.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13 : e.Handled = True ' E' stato premuto invio
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Data_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.TextChanged
        AggioraLabelData()
    End Sub

    ''' <summary>
    ''' The date is passed to the calendar dialog through g_DataSelezionata, and the picked date
    ''' comes back the same way. An empty result leaves both fields unchanged. Any conversion error
    ''' is ignored.
    ''' </summary>
    Private Sub Data_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Data.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Data.Text = g_DataSelezionata
            Ora.Value = g_DataSelezionata & " " & OraCombo.Text
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Normalises the typed date and then rebuilds Ora.Value from that date plus the chosen slot.
    ''' Both steps are needed, because saving takes the date and time from Ora.Value.
    ''' </summary>
    Private Sub Data_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data.LostFocus
        Data.Text = ConvertiInData(Data.Text)
        Ora.Value = Data.Text & " " & OraCombo.Text
    End Sub

    ''' <summary>
    ''' Pressing Enter looks up the contact by code only for a new appointment. On an existing one
    ''' it only moves the focus on.
    ''' </summary>
    Private Sub CodiceAnagrafica_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13 ' E' stato premuto invio
                If Val(Indice.Text) = 0 Then CaricaDatiAnagrafica("Codice")
                RagioneSociale.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    ''' <summary>
    ''' Any keystroke in the name unlinks the previous contact by clearing its index and code, so a
    ''' typed name is saved without a code unless a list entry is picked. Enter is swallowed.
    ''' </summary>
    Private Sub RagioneSociale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RagioneSociale.KeyPress
        Select Case Asc(e.KeyChar)
            Case Else
                IndiceAnagrafica.Text = ""
                CodiceAnagrafica.Text = ""
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    ''' <summary>
    ''' RagioneSociale and IndiceAnagrafica are filled in the same order, so the selected position
    ''' in one gives the index in the other. The contact is then reloaded by that index. Errors,
    ''' such as a position of -1, are ignored.
    ''' </summary>
    Private Sub RagioneSociale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
        On Error Resume Next

        If NonAggiornareAnagrafica = True Then Exit Sub
        IndiceAnagrafica.Text = IndiceAnagrafica.Items(RagioneSociale.SelectedIndex)
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        CaricaDatiAnagrafica("Indice")
        Me.Cursor = Windows.Forms.Cursors.Default
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Refills both parallel combos from the in-memory contacts table, sorted by name and with
    ''' positive Indice only. Item i of RagioneSociale always belongs to item i of IndiceAnagrafica.
    ''' The typed text of each combo is kept across the clearing.
    ''' </summary>
    Public Sub CaricaComboRagioneSociale()
        Dim TestoCheStavoScrivendo As String
        TestoCheStavoScrivendo = RagioneSociale.Text
        RagioneSociale.Text = ""
        RagioneSociale.Items.Clear()
        RagioneSociale.Text = TestoCheStavoScrivendo

        TestoCheStavoScrivendo = IndiceAnagrafica.Text
        IndiceAnagrafica.Text = ""
        IndiceAnagrafica.Items.Clear()
        IndiceAnagrafica.Text = TestoCheStavoScrivendo

        Dim RigheOrdinate() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0", "RagioneSociale")
        If RigheOrdinate.Count > 0 Then
            For Each DRigaAnagrafica As DataRow In RigheOrdinate
                IndiceAnagrafica.Items.Add(DRigaAnagrafica("Indice"))
                RagioneSociale.Items.Add(DRigaAnagrafica("RagioneSociale").ToString)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Looks up a contact in the in-memory table, either by index or by the escaped code, and
    ''' copies the first matching row into the fields. Note that the e-mail comes from the Email1
    ''' column. No match, or any other value of CaricaDa, changes nothing.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)
        Select Case CaricaDa
            Case "Indice"
                Dim RigheOrdinate() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")
                If RigheOrdinate.Count > 0 Then
                    For Each DRigaAnagrafica As DataRow In RigheOrdinate
                        IndiceAnagrafica.Text = DRigaAnagrafica("Indice")
                        CodiceAnagrafica.Text = DRigaAnagrafica("Codice").ToString
                        RagioneSociale.Text = DRigaAnagrafica("RagioneSociale").ToString
                        TelefonoCasa.Text = DRigaAnagrafica("TelefonoCasa").ToString
                        TelefonoUfficio.Text = DRigaAnagrafica("TelefonoUfficio").ToString
                        CellularePrivato.Text = DRigaAnagrafica("CellularePrivato").ToString
                        CellulareUfficio.Text = DRigaAnagrafica("CellulareUfficio").ToString
                        Email.Text = DRigaAnagrafica("Email1").ToString
                        Exit For
                    Next
                End If
            Case "Codice"
                Dim RigheOrdinate() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
                If RigheOrdinate.Count > 0 Then
                    For Each DRigaAnagrafica As DataRow In RigheOrdinate
                        IndiceAnagrafica.Text = DRigaAnagrafica("Indice")
                        CodiceAnagrafica.Text = DRigaAnagrafica("Codice").ToString
                        RagioneSociale.Text = DRigaAnagrafica("RagioneSociale").ToString
                        TelefonoCasa.Text = DRigaAnagrafica("TelefonoCasa").ToString
                        TelefonoUfficio.Text = DRigaAnagrafica("TelefonoUfficio").ToString
                        CellularePrivato.Text = DRigaAnagrafica("CellularePrivato").ToString
                        CellulareUfficio.Text = DRigaAnagrafica("CellulareUfficio").ToString
                        Email.Text = DRigaAnagrafica("Email1").ToString
                        Exit For
                    Next
                End If
        End Select
    End Sub

    ''' <summary>
    ''' After clearing, focus goes to the name when the contact setting
    ''' F_SchedaAnagrafica_ProponiCodiceAutomaticamente is 1. Otherwise it goes to the code field.
    ''' </summary>
    Private Sub ResetCampiAnagrafica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetCampiAnagrafica.Click
        PulisciCampiAnagrafica()

        If LeggiVarInteger("F_SchedaAnagrafica_ProponiCodiceAutomaticamente") = 1 Then
            RagioneSociale.Focus()
        Else
            CodiceAnagrafica.Focus()
        End If
    End Sub

    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Compares this appointment with the others on the same day, excluding itself by Indice, and
    ''' returns True on a clash. It starts as False and is never reset, so a later row cannot undo a
    ''' clash already found. Comparisons are strict. For example, a stored 10:00 "30 min." against a
    ''' new 10:15 with no duration: 10:00 &lt; 10:15 and 10:30 &gt; 10:15, which gives True. A
    ''' stored 10:00 against a new 10:30 does not clash.
    ''' </summary>
    Public Function SpazioAppuntamentoGiaOccupato() As Boolean
        Dim MyComando As New MySqlCommand
        g_Comando = "Select * " _
            & "FROM TabellaAppuntamenti WHERE Indice <> " & Val(Indice.Text) & " and Data = '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "' " _
            & "Order By Ora"
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        Dim MyLettore As MySqlDataReader = MyComando.ExecuteReader
        If MyLettore.HasRows = True Then
            Do While MyLettore.Read()
                If TimeValue(MyLettore("Ora")) = TimeValue(Ora.Value) Then ' Appuntamenti all'ora
                    SpazioAppuntamentoGiaOccupato = True
                    Exit Do
                End If
                If Durata.Text <> "" And MyLettore("Durata") <> "" Then
                End If
                If Durata.Text = "" And MyLettore("Durata") <> "" Then ' Appuntamento con durata
                    ' Val reads the leading number of the stored text, so "30 min." counts as 30
                    ' minutes.
                    If TimeValue(MyLettore("Ora")) < TimeValue(Ora.Value) And _
                        DateAdd(DateInterval.Minute, Val(MyLettore("Durata")), TimeValue(MyLettore("Ora"))) > TimeValue(Ora.Value) Then
                        SpazioAppuntamentoGiaOccupato = True
                    End If
                End If
                If Durata.Text <> "" And MyLettore("Durata") = "" Then ' Appuntamento senza durata
                    ' Example: a new 10:00 "45 min." against a stored 10:30 with no duration:
                    ' 10:30 > 10:00 and 10:30 < 10:45, which gives True.
                    If TimeValue(MyLettore("Ora")) > TimeValue(Ora.Value) And _
                        TimeValue(MyLettore("Ora")) < DateAdd(DateInterval.Minute, Val(Durata.Text), TimeValue(Ora.Value)) Then
                        SpazioAppuntamentoGiaOccupato = True
                    End If
                End If
                If Durata.Text = "" And MyLettore("Durata") = "" Then
                End If
            Loop
        End If
        Call MyLettore.Close()
    End Function

    ''' <summary>
    ''' Reacts to Indice being set, whether by loading or after an INSERT. Zero means a new
    ''' appointment, so only creation is offered. Any other value allows changing, deleting and
    ''' moving.
    ''' </summary>
    Private Sub Indice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indice.TextChanged
        If Val(Indice.Text) = 0 Then
            Salva.Text = "Crea"
            Cancella.Enabled = False
            Sposta.Enabled = False
        Else
            Salva.Text = "Modifica"
            Cancella.Enabled = True
            Sposta.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the licence, then that the date is valid and the name is not blank. A row lookup by
    ''' Indice then decides between UPDATE, which is confirmed first, and INSERT. Both write the
    ''' same columns, with Tipo fixed to 'Appuntamento' and IndiceIntervento set to 0.
    ''' </summary>
    Private Sub Salva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Salva.Click
        Dim MyComando As New MySqlCommand, Nuova As Boolean
        Dim MyLettore As MySqlDataReader

        ' The "SollerixRead" licence never writes; Cancella and Sposta apply the same check.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If IsDateCris(Data.Text) = False Then
            MsgBox("Attenzione valorizzare la data dell'appuntamento in modo corretto!", MsgBoxStyle.Critical)
            Data.Focus()
            Exit Sub
        End If

        If Trim(RagioneSociale.Text) = "" Then
            MsgBox("Attenzione valorizzare la ragione sociale!", MsgBoxStyle.Critical)
            RagioneSociale.Focus()
            Exit Sub
        End If

        ' This lookup decides insert or update, and Val(Indice.Text) = 0 is expected to match no
        ' row.
        g_Comando = "Select Indice FROM TabellaAppuntamenti where Indice = " & Val(Indice.Text) & " "

        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        MyLettore = MyComando.ExecuteReader
        If MyLettore.HasRows = True Then
            If MsgBox("Attenzione modificare l'appuntamento visualizzato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then
                MyLettore.Close()
                Exit Sub
            Else
                g_Comando = "UPDATE TabellaAppuntamenti SET "
                ' Ora.Value carries both date and time, so DataCompleta and Ora both receive the
                ' full date and time. Data receives the date alone.
                g_Comando = g_Comando & "DataCompleta = '" & ConvertiInDataEdOraPerDBMySQL(Ora.Value) & "', "
                g_Comando = g_Comando & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
                g_Comando = g_Comando & "Ora = '" & ConvertiInDataEdOraPerDBMySQL(Ora.Value) & "', "
                g_Comando = g_Comando & "Durata = '" & ConvertiInStringa(Durata.Text) & "', "
                g_Comando = g_Comando & "Tipologia = '" & ConvertiInStringa(Tipologia.Text) & "', "
                g_Comando = g_Comando & "Gruppo = '" & ConvertiInStringa(Gruppo.Text) & "', "
                g_Comando = g_Comando & "Riferimento = '" & ConvertiInStringa(Riferimento.Text) & "', "
                g_Comando = g_Comando & "IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & ", "
                g_Comando = g_Comando & "Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
                g_Comando = g_Comando & "RagioneSociale = '" & ConvertiInStringa(RagioneSociale.Text) & "', "
                g_Comando = g_Comando & "TelefonoCasa = '" & ConvertiInStringa(TelefonoCasa.Text) & "', "
                g_Comando = g_Comando & "TelefonoUfficio = '" & ConvertiInStringa(TelefonoUfficio.Text) & "', "
                g_Comando = g_Comando & "CellularePrivato = '" & ConvertiInStringa(CellularePrivato.Text) & "', "
                g_Comando = g_Comando & "CellulareUfficio = '" & ConvertiInStringa(CellulareUfficio.Text) & "', "
                g_Comando = g_Comando & "Email = '" & ConvertiInStringa(Email.Text) & "', "
                g_Comando = g_Comando & "Descrizione = '" & Trim(ConvertiInStringa(Descrizione.Text)) & "', "
                g_Comando = g_Comando & "Annotazioni = '" & Trim(ConvertiInStringa(Annotazioni.Text)) & "', "
                g_Comando = g_Comando & "Tipo = 'Appuntamento', "
                g_Comando = g_Comando & "IndiceIntervento = 0 "
                g_Comando = g_Comando & "WHERE Indice = " & Val(Indice.Text) & " "
                Nuova = False
                F_CalendarioAppuntamenti.AppuntamentoCreatoModificato = True
            End If
        Else
            g_Comando = "INSERT INTO TabellaAppuntamenti (DataCompleta, Data, Ora, Durata, Tipologia, Gruppo, Riferimento, IndiceAnagrafica, Codice, RagioneSociale, TelefonoCasa, TelefonoUfficio, CellularePrivato, CellulareUfficio, Email, Descrizione, Annotazioni, Tipo, IndiceIntervento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInDataEdOraPerDBMySQL(Ora.Value) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataEdOraPerDBMySQL(Ora.Value) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Durata.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Tipologia.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Gruppo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Riferimento.Text) & "', "
            g_Comando = g_Comando & "" & Val(IndiceAnagrafica.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RagioneSociale.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TelefonoCasa.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TelefonoUfficio.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CellularePrivato.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CellulareUfficio.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Email.Text) & "', "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(Descrizione.Text)) & "', "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(Annotazioni.Text)) & "', "
            g_Comando = g_Comando & "'Appuntamento', "
            g_Comando = g_Comando & "0 "
            g_Comando = g_Comando & ")"
            Nuova = True
            F_CalendarioAppuntamenti.AppuntamentoCreatoModificato = True
        End If

        ' The reader has to be closed before the connection can run another command.
        MyLettore.Close()
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        MyComando.ExecuteNonQuery()
        MyComando.Dispose()

        If Nuova = True Then
            ' The new Indice is taken as the highest Indice in the table, and it is used for the
            ' log line and for the button state.
            g_Comando = "Select Indice from TabellaAppuntamenti where indice > 0 order by indice desc"
            MyComando.CommandText = g_Comando
            MyComando.Connection = ConnessioneDB
            MyLettore = MyComando.ExecuteReader
            If MyLettore.HasRows = True Then
                MyLettore.Read()
                Indice.Text = MyLettore("Indice")
            End If
            MyLettore.Close()
        End If

        If g_DisabilitaLogOperazioni = False Then
            If Nuova = True Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione appuntamento (ID: " & Indice.Text & " Data: " & Data.Text & " Ora: " & Ora.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica appuntamento (ID: " & Indice.Text & " Data: " & Data.Text & " Ora: " & Ora.Text & ")", False)
            End If
        End If

        F_MsgBox.Show()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletion needs a non-zero Indice and a confirmation. The log line records the date and time,
    ''' not the ID.
    ''' </summary>
    Private Sub Cancella_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancella.Click
        Dim MyComando As New MySqlCommand

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Val(Indice.Text) = 0 Then
            MsgBox("Attenzione nessun appuntamento da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare l'appuntamento visualizzato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then
            Exit Sub
        Else
            g_Comando = "DELETE from TabellaAppuntamenti where indice = " & Val(Indice.Text)

            MyComando.CommandText = g_Comando
            MyComando.Connection = ConnessioneDB
            MyComando.ExecuteNonQuery()
            MyComando.Dispose()

            ' Set only after the DELETE has run. Cancelling the confirmation leaves the flag
            ' unchanged.
            F_CalendarioAppuntamenti.AppuntamentoCreatoModificato = True

            If g_DisabilitaLogOperazioni = False Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione appuntamento (" & Data.Text & " - " & Ora.Text & ")", False)
            End If

            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Blocks all keyboard input, so the duration can only be chosen from the list built by
    ''' CaricaDurata. This keeps Val able to read its value.
    ''' </summary>
    Private Sub Durata_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Durata.KeyDown
        e.Handled = True
    End Sub

    Private Sub Durata_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Durata.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The time combo is limited to the grid's slots in the same way, so only list selection can
    ''' change it.
    ''' </summary>
    Private Sub OraCombo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles OraCombo.KeyDown
        e.Handled = True
    End Sub

    Private Sub OraCombo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles OraCombo.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Puts the chosen slot onto the current date inside Ora.Value. The caption then refreshes
    ''' through Ora_ValueChanged.
    ''' </summary>
    Private Sub OraCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OraCombo.SelectedIndexChanged
        Ora.Value = DateValue(Data.Text) & " " & OraCombo.Text
    End Sub

    ''' <summary>
    ''' Shows the end time as the start plus the duration in minutes. For example, 10:00 with "45
    ''' min." gives 10:45. A blank duration clears it.
    ''' </summary>
    Private Sub Durata_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Durata.SelectedIndexChanged
        If Durata.Text <> "" Then
            Fine.Text = DateAdd(DateInterval.Minute, ConvertiInNumero(Durata.Text), Ora.Value).ToShortTimeString
        Else
            Fine.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Hands the index and the duration to the calendar form and switches it into move mode, then
    ''' closes. Nothing is written to the database here.
    ''' </summary>
    Private Sub Sposta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sposta.Click
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
        Else
            F_CalendarioAppuntamenti.ModalitaSpostaAppuntamento = True
            F_CalendarioAppuntamenti.IndiceAppuntamentoDaSpostare = Val(Indice.Text)
            F_CalendarioAppuntamenti.DurataAppuntamentoDaSpostare = Durata.Text
            Me.Close()
        End If
    End Sub

End Class
