' Edits one company vehicle record in TabellaAutomezziAziendali through the shared MySQL
' connection ConnessioneDB, with child grids for maintenance, insurance and road tax. On load the
' form styles its grids, marks the required fields and fills the combo lists. If another screen
' has set g_IndiceAutomezzoAziendale, it opens that vehicle and then clears the global.
' CaricaDatiAutomezzo copies one row into the controls, refreshes every grid and clears the
' Modificato flag. Closing goes through VerificaModificato when there are unsaved changes, and
' deleting resets the form and flags other screens to refresh their vehicle lists.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAutomezzo
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni variabili"

    ''' <summary>
    ''' Returns True when the caller may go on: after Yes only if the save sets
    ''' RegistrazioneCompletata, and after No always. Cancel assigns nothing, so the Boolean result
    ''' stays at its default of False.
    ''' </summary>
    Public Function VerificaModificato() As Boolean
        ' rende true solo se continua (selezionato SI o l'azione somnon è stata protettada un salvataggio)
        Select Case MsgBox("Salvare le modifiche apportate?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
            Case MsgBoxResult.Yes
                NoMSGConfermaOperazione = True
                ' The save is run as if its button had been clicked, with NoMSGConfermaOperazione
                ' raised only for the length of that call; success is then read back from
                ' RegistrazioneCompletata.
                Salva_Click("", AcceptButton)
                NoMSGConfermaOperazione = False
                If RegistrazioneCompletata = True Then
                    VerificaModificato = True
                Else
                    VerificaModificato = False
                End If
            Case MsgBoxResult.No
                VerificaModificato = True
            Case MsgBoxResult.Cancel
        End Select
    End Function

    ''' <summary>
    ''' Resets the vehicle header to blank values and puts each expiry picker on the first day of
    ''' the current month with its enable box off. It then clears the maintenance, insurance and
    ''' road-tax entry areas and refreshes the attachment label.
    ''' </summary>
    Public Sub PulisciCampi()
        Indice.Text = ""
        Attivo.Checked = True
        Codice.Text = ""
        Descrizione.Text = ""
        Targa.Text = ""
        Tipologia.Text = ""
        NumeroTelaio.Text = ""
        Note.Text = ""
        DataImmatricolazione.Text = ""
        AnnoDiRiferimento.Text = ""
        LabelKmOre.Text = "Km"
        ' The text "01/<month>/<year>" is parsed by DateValue under the current culture, so with
        ' day-first settings and month 3 it gives the first of March of this year.
        ScadenzaAssicurazione.Value = DateValue("01/" & Now.Month & "/" & Now.Year)
        ScadenzaBollo.Value = DateValue("01/" & Now.Month & "/" & Now.Year)
        ScadenzaRevisione.Value = DateValue("01/" & Now.Month & "/" & Now.Year)


        AbilitaScadenzaAssicurazione.Checked = False
        AbilitaScadenzaBollo.Checked = False
        AbilitaScadenzaRevisione.Checked = False


        PulisciCampiManutenzioni()
        PulisciCampiAssicurazione()
        PulisciCampiBollo()

        ' Leaves the summary grid with a single row instead of emptying it.
        GrigliaRiepilogo.RowCount = 1
        AggiornaLabelAllegati()
    End Sub

    ''' <summary>
    ''' Blanks only the maintenance entry fields and drops any grid selection, so no maintenance row
    ''' stays highlighted.
    ''' </summary>
    Public Sub PulisciCampiManutenzioni()
        IndiceManutenzione.Text = ""
        TipoManutenzione.Text = ""
        Data.Text = ""
        DescrizioneManutenzione.Text = ""
        Autofficina.Text = ""
        DocumentoDiRiferimento.Text = ""
        Km.Text = ""
        Litri.Text = ""
        Imponibile.Text = ""
        Griglia.ClearSelection()
    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        ' With errors resumed, a failure inside the save prompt is skipped and the close is still
        ' attempted.
        On Error Resume Next

        If Modificato = True Then
            ' A False result (Cancel, or a save that did not complete) keeps the form open.
            If VerificaModificato() = False Then Exit Sub
        End If

        Me.Close()

        On Error GoTo 0
    End Sub

    Private Sub FiltraPerAnnoDiRiferimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltraPerAnnoDiRiferimento.Click
        ' Val gives 0 for blank or non-numeric text, so "abc" or "1985" clears the filter the same
        ' way; the three grids are then reloaded with whatever the field now holds.
        If Val(AnnoDiRiferimento.Text) < 1990 Or Val(AnnoDiRiferimento.Text) > 2050 Then
            AnnoDiRiferimento.Text = ""
        End If
        AggiornaGriglia()
        AggiornaGrigliaAssicurazione()
        AggiornaGrigliaBollo()
    End Sub

    Private Sub PulisciAnnoDiRiferimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PulisciAnnoDiRiferimento.Click
        AnnoDiRiferimento.Text = ""
        AggiornaGriglia()
        AggiornaGrigliaAssicurazione()
        AggiornaGrigliaBollo()
    End Sub

    Private Sub AnnoDiRiferimento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AnnoDiRiferimento.KeyPress
        Dim Tasto As Int16 = Asc(e.KeyChar)
        Dim OK As Int32 = Convert.ToInt32(e.KeyChar)
        ' Only Enter (character code 13) is marked handled; every other key reaches the text box
        ' unchanged.
        e.Handled = (OK = 13)
    End Sub

    Private Sub AnnoDiRiferimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnnoDiRiferimento.LostFocus
        ' Val keeps only the leading number: "2023x" becomes "2023" and "abc" becomes "0", which
        ' the range check below then blanks.
        AnnoDiRiferimento.Text = Val(AnnoDiRiferimento.Text)
        If Val(AnnoDiRiferimento.Text) < 1990 Or Val(AnnoDiRiferimento.Text) > 2050 Then
            AnnoDiRiferimento.Text = ""
        End If
    End Sub

    Private Sub AnnoDiRiferimento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnnoDiRiferimento.TextChanged
        ' An out-of-range year stays white. A valid one takes Descrizione's colour, which Load
        ' sets to the required-field colour.
        If Val(AnnoDiRiferimento.Text) < 1990 Or Val(AnnoDiRiferimento.Text) > 2050 Then
            AnnoDiRiferimento.BackColor = Color.White
        Else
            AnnoDiRiferimento.BackColor = Descrizione.BackColor
        End If
    End Sub

    Private Sub F_SchedaAutomezzo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Disposes the form as it closes and ignores any error raised while disposing.
        Me.Dispose()
        On Error GoTo 0
    End Sub

#End Region

#Region "Caricamento della scheda"

    Private Sub F_SchedaAutomezzo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Scheda Automezzo"

        Dim toolTip1 As New ToolTip()
        toolTip1.SetToolTip(AnnoDiRiferimento, "Reset anno di riferimento")

        '' 'Col Header

        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        GrigliaAssicurazione.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaAssicurazione.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaAssicurazione.DefaultCellStyle.ForeColor = Color.Black

        GrigliaBollo.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaBollo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaBollo.DefaultCellStyle.ForeColor = Color.Black

        GrigliaRiepilogo.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaRiepilogo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaRiepilogo.DefaultCellStyle.ForeColor = Color.Black

        GrigliaAllegati.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaAllegati.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaAllegati.DefaultCellStyle.ForeColor = Color.Black

        ' Plate, code and description are painted with the shared colour for mandatory fields.
        Targa.BackColor = g_ColoreCampiObbligatori
        Codice.BackColor = g_ColoreCampiObbligatori
        Descrizione.BackColor = g_ColoreCampiObbligatori
        PulisciCampi()
        ' Removes the third tab page (index 2) on every load, so the pages after it shift down by
        ' one index.
        TabControl1.TabPages.RemoveAt(2)
        CaricaTipologie()
        CaricaDescrizione()

        ' g_IndiceAutomezzoAziendale is a one-shot hand-off from the calling screen. It is reset
        ' to Nothing after use so the next opening starts on an empty record.
        If g_IndiceAutomezzoAziendale <> Nothing Then
            PulisciCampi()
            Indice.Text = g_IndiceAutomezzoAziendale
            CaricaDatiAutomezzo("Indice")
            g_IndiceAutomezzoAziendale = Nothing
        End If
        AggiornaGriglia()
        AggiornaGrigliaAssicurazione()
        AggiornaGrigliaBollo()
        ' Cleared last so the form starts unmodified, whatever the loading steps above changed.
        Modificato = False
    End Sub

#End Region

#Region "Caricamento dati"

    ''' <summary>
    ''' Fills the type combo with a blank first item, then each distinct non-empty type already used
    ''' by a vehicle, in sorted order. Because errors are resumed, a failed query leaves only the
    ''' blank item.
    ''' </summary>
    Public Sub CaricaTipologie()
        On Error Resume Next
        Dim Cmd As New MySqlCommand

        Tipologia.Text = ""
        Tipologia.Items.Clear()
        Tipologia.Items.Add("")

        g_Comando = "Select Tipologia FROM TabellaAutomezziAziendali WHERE Tipologia <> '' group by Tipologia order by Tipologia "
        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Dim Dr As MySqlDataReader = Cmd.ExecuteReader
        If Dr.HasRows Then
            While Dr.Read
                Tipologia.Items.Add(Dr("Tipologia"))
            End While
        End If
        Dr.Close()
        On Error GoTo 0
    End Sub

    Public Sub CaricaDescrizione()
        Dim Cmd As New MySqlCommand
        Dim Dr As MySqlDataReader
        Dim TestoTemp As String
        ' The typed text is saved and put back around Items.Clear, so refreshing the list does not
        ' lose what the user entered.
        TestoTemp = Descrizione.Text
        Descrizione.Text = ""
        Descrizione.Items.Clear()
        Descrizione.Text = TestoTemp
        TestoTemp = Indice.Text
        Indice.Text = ""
        Indice.Items.Clear()
        Indice.Text = TestoTemp
        Me.Cursor = Cursors.WaitCursor
        ' Indice and Descrizione are filled from the same rows in the same order, so item N of
        ' each list belongs to the same vehicle. The list is sorted by description, not by index.
        g_Comando = " select Indice, Descrizione from TabellaAutomezziAziendali where Indice > 0 ORDER by Descrizione "
        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Dr = Cmd.ExecuteReader
        If Dr.HasRows Then
            While Dr.Read
                Indice.Items.Add(Dr("Indice"))
                Descrizione.Items.Add(Dr("Descrizione"))
            End While
        End If
        Dr.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Tramite picks the lookup key: "Codice" and "Targa" use parameters, while "Indice" and any
    ''' unknown value use the numeric index. Blank index text becomes 0 through Val.
    ''' </summary>
    Public Sub CaricaDatiAutomezzo(ByVal Tramite As String)
        Dim Cmd As New MySqlCommand
        Dim Dr As MySqlDataReader
        Select Case Tramite

            Case "Codice"
                g_Comando = " select * from TabellaAutomezziAziendali where Codice = @Codice "
                Cmd.Parameters.AddWithValue("@Codice", Codice.Text)

            Case "Indice"
                g_Comando = " select * from TabellaAutomezziAziendali where Indice = " & Val(Indice.Text) & " "

            Case "Targa"
                g_Comando = " select * from TabellaAutomezziAziendali where Targa = @Targa "
                Cmd.Parameters.AddWithValue("@Targa", Trim(Targa.Text))

            Case Else
                g_Comando = " select * from TabellaAutomezziAziendali where Indice = " & Val(Indice.Text) & " " ' forzo il cerca a indice se c'è un valore sconosciuto

        End Select

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Dr = Cmd.ExecuteReader
        ' When no row matches, the controls keep their current values, but the grids are still
        ' refreshed and Modificato is still cleared.
        If Dr.HasRows Then
            Dr.Read()

            Attivo.Checked = Converti10(Dr("Attivo"))

            ' The field used as the search key is not overwritten, so the user's entry stays
            ' exactly as typed.
            If Tramite <> "Codice" Then Codice.Text = Dr("Codice")
            Tipologia.Text = Dr("Tipologia")
            Descrizione.Text = Dr("Descrizione")

            If Tramite <> "Targa" Then Targa.Text = Dr("Targa")
            NumeroTelaio.Text = Dr("NumeroTelaio")
            Note.Text = Dr("Note")
            ' A NULL registration date is shown as an empty field.
            If Not IsDBNull(Dr("DataImmatricolazione")) Then
                DataImmatricolazione.Text = Dr("DataImmatricolazione")
            Else
                DataImmatricolazione.Text = ""
            End If

            ' A NULL enable flag counts as disabled.
            If Not IsDBNull(Dr("AbilitaScadenzaAssicurazione")) Then
                AbilitaScadenzaAssicurazione.Checked = Converti10(Dr("AbilitaScadenzaAssicurazione"))
            Else
                AbilitaScadenzaAssicurazione.Checked = False  ' metto questo valore per compatibilità con Sollerix
            End If
            If Not IsDBNull(Dr("AbilitaScadenzaBollo")) Then
                AbilitaScadenzaBollo.Checked = Converti10(Dr("AbilitaScadenzaBollo"))
            Else
                AbilitaScadenzaBollo.Checked = False  ' metto questo valore per compatibilità con Sollerix
            End If
            If Not IsDBNull(Dr("AbilitaScadenzaRevisione")) Then
                AbilitaScadenzaRevisione.Checked = Converti10(Dr("AbilitaScadenzaRevisione"))
            Else
                AbilitaScadenzaRevisione.Checked = False  ' metto questo valore per compatibilità con Sollerix
            End If

            ' A flag that is on but has no stored date falls back to the first of the current
            ' month and is switched off. When the flag is off, the picker keeps its previous
            ' value.
            If AbilitaScadenzaAssicurazione.Checked Then
                If Not IsDBNull(Dr("ScadenzaAssicurazione")) Then
                    ScadenzaAssicurazione.Value = Dr("ScadenzaAssicurazione")
                Else
                    ScadenzaAssicurazione.Value = DateValue("01/" & Now.Month & "/" & Now.Year)
                    AbilitaScadenzaAssicurazione.Checked = False
                End If
            End If
            If AbilitaScadenzaBollo.Checked Then
                If Not IsDBNull(Dr("ScadenzaBollo")) Then
                    ScadenzaBollo.Value = Dr("ScadenzaBollo")
                Else
                    ScadenzaBollo.Value = DateValue("01/" & Now.Month & "/" & Now.Year)
                    AbilitaScadenzaBollo.Checked = False
                End If
            End If
            If AbilitaScadenzaRevisione.Checked Then
                If Not IsDBNull(Dr("ScadenzaRevisione")) Then
                    ScadenzaRevisione.Value = Dr("ScadenzaRevisione")
                Else
                    ScadenzaRevisione.Value = DateValue("01/" & Now.Month & "/" & Now.Year)
                    AbilitaScadenzaRevisione.Checked = False
                End If
            End If
        End If
        Dr.Close()

        'Label Km o ore con memoria
        If Val(Indice.Text) > 0 Then
            ' The Km/hours label is remembered per vehicle under a key built from the index: index
            ' 7 reads "F_SchedaAutomezzo_LabelKmOre_7", and an empty value falls back to "Km".
            LabelKmOre.Text = LeggiVarString("F_SchedaAutomezzo_LabelKmOre_" & Val(Indice.Text))
            If LabelKmOre.Text = "" Then
                LabelKmOre.Text = "Km"
            End If
        End If
        AggiornaGriglia()
        AggiornaGrigliaAssicurazione()
        AggiornaGrigliaBollo()
        AggiornaLabelAllegati()
        CalcolaDataUltimaRevisione()
        Modificato = False
    End Sub

#End Region

    Private Sub DataImmatricolazione_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataImmatricolazione.DoubleClick
        On Error Resume Next
        ' The calendar dialog is seeded through g_DataSelezionata. An empty result leaves the
        ' current date unchanged.
        g_DataSelezionata = DataImmatricolazione.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            DataImmatricolazione.Text = g_DataSelezionata
        End If
        On Error GoTo 0
    End Sub

    Private Sub DataImmatricolazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataImmatricolazione.KeyPress
        Dim Tasto As Int16 = Asc(e.KeyChar)
        ' Enter moves focus to the plate field, and the line below swallows the key so the text
        ' box does not process it.
        If Tasto = Keys.Enter Then
            Targa.Focus()
        End If
        Dim OK As Int32 = Convert.ToInt32(e.KeyChar)
        e.Handled = (OK = 13)
    End Sub

    Private Sub DataImmatricolazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataImmatricolazione.LostFocus
        ' The text is first normalised to a date and then blanked if it still is not a valid date.
        DataImmatricolazione.Text = ConvertiInDataSenzaMsgbox(DataImmatricolazione.Text)

        If IsDateCris(DataImmatricolazione.Text) = False Then
            DataImmatricolazione.Text = ""
        End If
    End Sub

    Private Sub Cancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancella.Click
        Dim Cmd As New MySqlCommand
        ' Deletion is refused for the read-only licence type, when no record is loaded (index 0)
        ' and when the user answers No.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Val(Indice.Text) = 0 Then
            MsgBox("Selezionare la scheda da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare la scheda dell'automezzo: " & Descrizione.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub


        ' A single command runs two DELETE statements, one for the vehicle row and one for its
        ' detail rows linked by IndiceAutomezzo.
        g_Comando = "DELETE from TabellaAutomezziAziendali where indice = " & Val(Indice.Text) & ";"
        g_Comando += "DELETE from TabellaRigheAutomezziAziendali where IndiceAutomezzo = " & Val(Indice.Text) & ";"
        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
        CancellaAllegati()
        If g_DisabilitaLogOperazioni = False Then
            ' The log is written before Nuovo_Click, so code, description and plate still hold the
            ' deleted vehicle's values.
            ScriviLog(g_Utente, My.Computer.Name, Now, "Cancellazione scheda automezzo aziendale (" & Codice.Text & " - " & Descrizione.Text & " - " & Targa.Text & ")", False)
        End If

        Nuovo_Click("", AcceptButton)
        AggiornaGriglia()
        AggiornaGrigliaAssicurazione()
        AggiornaGrigliaBollo()

        ' These flags tell the vehicle list and the start screen to reload their vehicle data.
        g_AggiornaElencoAutomezzi = True
        F_PrimoAvvio.AggiornaSituazioneAutomezziInActivated = True
        F_MsgBox.ShowDialog()
    End Sub


End Class
