' Form for creating or editing one production sheet: the article to produce, its quantity, lot,
' warehouse, dates and component grid, with records held in TabellaSchedaProduzione. Load clears
' the fields and proposes the next sheet number for the year. If g_IndiceSchedaProduzione was set
' beforehand, Load then fills the form from that record. Indice holds the primary key of the
' loaded record: when it is zero or empty the form is in create mode, otherwise in edit mode, and
' Indice_TextChanged switches the buttons to match. On closing, the form saves its size and the
' checkbox state and may refresh the sheet list form.
Partial Public Class F_SchedaProduzione
    Inherits System.Windows.Forms.Form

    Private Sub F_SchedaProduzione_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The saved size is applied only when the ini file exists. A "Full" value of "No" restores
        ' width and height, "Si" maximizes, and any other value keeps the designer size.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Centres the form in the working area using integer division. For example, a
                ' working height of 1080 and a form height of 600 give Top = 540 - 300 = 240.
                Me.Top = (My.Computer.Screen.WorkingArea.Height \ 2) - (Me.Height \ 2)
                Me.Left = (My.Computer.Screen.WorkingArea.Width \ 2) - (Me.Width \ 2)
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If
    End Sub

    Private Sub Indice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indice.TextChanged
        On Error Resume Next
        ' Val of an empty string is 0, so clearing Indice (as PulisciCampi does) puts the form
        ' back in create mode. The article data can then be edited, while delete, print, lot,
        ' price realignment and attachments stay disabled until a record exists.
        If Val(Indice.Text) = 0 Then
            SalvaSchedaProduzione.Enabled = True
            SalvaSchedaProduzione.Text = "Crea"
            CancellaSchedaProduzione.Enabled = False
            Stampa.Enabled = False
            InfoProduzione.Visible = False
            GroupBoxDatiArticolo.Enabled = True
            GroupBoxLotto.Enabled = False
            RiallineaPrezzi.Enabled = False

            Allegati.Enabled = False
        Else
            SalvaSchedaProduzione.Text = "Salva"
            CancellaSchedaProduzione.Enabled = True
            GroupBoxDatiArticolo.Enabled = False
            Stampa.Enabled = True
            GroupBoxLotto.Enabled = True
            RiallineaPrezzi.Enabled = True

            Allegati.Enabled = True
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Resets every field for a new sheet. It also rebuilds the monitor table so that it has
    ''' exactly one "Codice" column and no rows, ready for CaricaSchedaProduzione to append
    ''' component codes.
    ''' </summary>
    Public Sub PulisciCampi()
        'Pulizia Dati Monitor
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Clear()
        DataTableArticoliDaImpostareComeDaRiallinare.TableName = "ArticoliDaImpostareComeDaRiallinare"
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Add("Codice", Type.GetType("System.String"))
        DataTableArticoliDaImpostareComeDaRiallinare.Rows.Clear()
        ' Setting Indice to empty fires Indice_TextChanged, which switches the buttons to create
        ' mode.
        Indice.Text = ""
        DataSchedaProduzione.Text = Now.Date
        DataRiferimento.Text = ""
        Annotazioni.Text = ""
        NumeroLotto.Text = ""
        ScadenzaLotto.Text = ""
        IndiceArticoloDaProdurre.Text = ""
        CodiceArticoloDaProdurre.Text = ""
        DescrizioneArticoloDaProdurre.Text = ""
        QuantitaArticoloDaProdurre.Text = FormatNumber("1", g_DecimaliQta)
        StatoSchedaProduzione.Text = ""
        InfoProduzione.Text = ""
        AggiornaLabelAllegati()
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure. It shows a message, moves
    ''' focus to the offending field and returns False. It returns True only when every check
    ''' passes.
    ''' </summary>
    Public Function ControllaCampi() As Boolean
        ControllaCampi = True

        If IsDateCris(DataSchedaProduzione.Text) = False Then
            MsgBox("Attenzione la data della scheda di produzione non è corretta!", vbCritical)
            DataSchedaProduzione.Focus()
            ControllaCampi = False
        ElseIf IsDateCris(DataRiferimento.Text) = False Then
            MsgBox("Attenzione inserire correttamente la data di produzione!", vbCritical)
            DataRiferimento.Focus()
            ControllaCampi = False
        ElseIf Val(NumeroSchedaProduzione.Text) <= 0 Then
            MsgBox("Attenzione il numero della scheda di produzione non è corretto!", vbCritical)
            NumeroSchedaProduzione.Focus()
            ControllaCampi = False
        ElseIf CodiceArticoloDaProdurre.Text = "" Then
            MsgBox("Attenzione inserire un codice articolo valido!", vbCritical)
            CodiceArticoloDaProdurre.Focus()
            ControllaCampi = False
        ElseIf ConvertiInNumero(QuantitaArticoloDaProdurre.Text) <= 0 Then
            MsgBox("Attenzione inserire la quantità da produrre!", vbCritical)
            QuantitaArticoloDaProdurre.Focus()
            ControllaCampi = False
        Else
        End If
    End Function

    ''' <summary>
    ''' Asks whether to save. Yes runs the save handler and returns RegistrazioneCompletata, and No
    ''' returns True. Cancel leaves through Exit Function, which returns the Boolean default False,
    ''' so the caller should abort its action.
    ''' </summary>
    Public Function VerificaModificato() As Boolean
        Select Case MsgBox("Salvare le modifiche apportate?", vbQuestion + vbYesNoCancel)
            Case vbYes
                SalvaSchedaProduzione_Click("", AcceptButton)
                If RegistrazioneCompletata = True Then
                    Return True
                Else
                    Return False
                End If
            Case vbNo
                Return True
            Case vbCancel
                Exit Function
        End Select
    End Function

    Private Sub F_SchedaProduzione_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        ' Boolean.GetHashCode gives 1 for True and 0 for False, which matches the "<> 0" test used
        ' when Load reads the value back.
        ScriviVarInteger("F_SchedaProduzione_UnaRigaPerUnita", UnaRigaPerUnita.Checked.GetHashCode)
        ' The list form is refreshed only when it is open and this form created, deleted, modified
        ' or produced a sheet. The global flag also asks the list to refresh on its next
        ' activation.
        If F_ElencoSchedeProduzione.Visible = True And (SchedaCancellata = True Or SchedaCreata = True _
        Or SchedaModificata = True Or ProduzioneEffettuata = True) Then
            F_ElencoSchedeProduzione.AggiornaGriglia()
            g_AggiornaF_ElencoSchedeProduzioneInActivated = True
            SchedaModificata = False
            SchedaCancellata = False
            SchedaCreata = False
        End If
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        On Error GoTo 0
    End Sub

    Private Sub F_SchedaProduzione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then Me.Icon = g_IconaForm

        Text = "BelneNix    -    Scheda Produzione"

        ' PulisciCampi must run before ProponiNumeroSchedaProduzione, because the proposal reads
        ' the year from DataSchedaProduzione.
        PulisciCampi()
        GrigliaComponenti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaComponenti.DefaultCellStyle.ForeColor = Color.Black

        QuantitaArticoloDaProdurre.BackColor = g_ColoreCampiObbligatori

        CodiceArticoloDaProdurre.BackColor = g_ColoreCampiObbligatori

        DataSchedaProduzione.Text = Now.Date
        ProponiNumeroSchedaProduzione()

        If g_NessunDocumentoConGestioneLotti = True Then
            GroupBoxLotto.Visible = False
            GroupBoxOpzioni.Visible = False
            GroupBox6.Location = GroupBoxLotto.Location
            GroupBox6.Height = Me.Height - 725 + 365
        End If

        UnaRigaPerUnita.Checked = (LeggiVarInteger("F_SchedaProduzione_UnaRigaPerUnita") <> 0)

        CaricaMagazzini()

        If g_EsistenzaPiuMagazzini = True Then
            Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino
        Else
            Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver
        End If

        CodiceMagazzino.Text = g_CodiceMagazzino
        ' When a record index was passed in through the global, this loads that record. Resetting
        ' the global to 0 makes the next opening of the form start empty.
        If g_IndiceSchedaProduzione <> 0 Then
            PulisciCampi()
            Indice.Text = g_IndiceSchedaProduzione
            CaricaSchedaProduzione()
            g_IndiceSchedaProduzione = 0
        End If

        AggiornaGrigliaComponenti()

        ' Cleared last so the form does not start out marked as modified, whatever the assignments
        ' above set.
        Modificato = False
    End Sub

    ''' <summary>
    ''' Fills the code and description combos as parallel lists, so the same item index refers to
    ''' the same warehouse in both. With several warehouses it reads rows 1 to 20 of VMagazzini and
    ''' stops at the first empty code. Otherwise it adds only the current warehouse.
    ''' </summary>
    Sub CaricaMagazzini()
        On Error Resume Next
        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()
        Magazzino.Text = ""
        Magazzino.Items.Clear()

        If g_EsistenzaPiuMagazzini = True Then
            For I = 1 To 20
                If VMagazzini(I, 1) <> "" Then
                    CodiceMagazzino.Items.Add(VMagazzini(I, 1))
                    Magazzino.Items.Add(VMagazzini(I, 2))
                Else
                    Exit For
                End If
            Next
        Else
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
        End If
        CodiceMagazzino.Text = g_CodiceMagazzino
        Magazzino.Text = g_DescrizioneMagazzino
        On Error GoTo 0
    End Sub

    Sub ProponiNumeroSchedaProduzione()
        Dim ComandoMySql As New MySql.Data.MySqlClient.MySqlCommand
        Dim ReadMySql As MySql.Data.MySqlClient.MySqlDataReader

        ' Takes the highest number among sheets with the same code in the year of the sheet date.
        ' For example, if the highest is 41, the proposal is 42; if no sheet exists for that year,
        ' it is 1.
        g_Comando = " Select NumeroSchedaProduzione FROM TabellaSchedaProduzione " _
        & "WHERE year(DataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) _
        & "  and CodiceSchedaProduzione = '" & ConvertiInStringa(CodiceSchedaProduzione.Text) _
        & "' order by NumeroSchedaProduzione desc"
        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB
        ReadMySql = ComandoMySql.ExecuteReader
        If ReadMySql.HasRows Then
            Call ReadMySql.Read()
            NumeroSchedaProduzione.Text = ReadMySql!NumeroSchedaProduzione + 1
        Else
            NumeroSchedaProduzione.Text = 1
        End If
        ReadMySql.Close()
    End Sub

    Sub CaricaSchedaProduzione()
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        ' Only the first row is read. If no row matches Indice, the fields keep their current
        ' values.
        g_Comando = " select * from TabellaSchedaProduzione where indice = " & Val(Indice.Text) & " "
        Comando.CommandText = g_Comando

        Comando.Connection = ConnessioneDB
        Dim Lettore As MySql.Data.MySqlClient.MySqlDataReader
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows Then
            Call Lettore.Read()
            CodiceSchedaProduzione.Text = Lettore!CodiceSchedaProduzione
            TipoSchedaProduzione.Text = Lettore!TipoSchedaProduzione
            NumeroSchedaProduzione.Text = Lettore!NumeroSchedaProduzione
            DataSchedaProduzione.Text = Lettore!DataSchedaProduzione
            DataRiferimento.Text = Lettore!DataRiferimento
            Annotazioni.Text = Lettore!Annotazioni
            IndiceArticoloDaProdurre.Text = Lettore!IndiceArticoloDaProdurre
            CodiceArticoloDaProdurre.Text = Lettore!CodiceArticoloDaProdurre
            DescrizioneArticoloDaProdurre.Text = Lettore!DescrizioneArticoloDaProdurre
            QuantitaArticoloDaProdurre.Text = FormatNumber(Lettore!QuantitaArticoloDaProdurre, g_DecimaliQta)
            ' A status of 0 means production is still pending, and any other value is shown as
            ' done.
            If Lettore!StatoSchedaProduzione = 0 Then
                StatoSchedaProduzione.Text = "Produzione da Effettuare"
                StatoSchedaProduzione.ForeColor = Color.FromArgb(64, 64, 64)
            Else
                StatoSchedaProduzione.Text = "Produzione Effettuata"
                StatoSchedaProduzione.ForeColor = Color.Green
            End If
            CodiceMagazzino.Text = Lettore!CodiceMagazzino
            NumeroLotto.Text = Lettore!NumeroLotto
            ' A NULL expiry is shown as an empty field rather than assigned directly.
            If Not IsDBNull(Lettore!ScadenzaLotto) Then
                ScadenzaLotto.Text = Lettore!ScadenzaLotto
            Else
                ScadenzaLotto.Text = ""
            End If
        End If
        Lettore.Close()
        ' The grid must be refreshed before the loop below, because the loop reads the component
        ' codes from its rows.
        AggiornaGrigliaComponenti()

        Dim DataEOraProduzione As String = ""

        DataEOraProduzione = TrovaDatiSchedaProduzione(CLng(Val(Indice.Text)), "DataEOraProduzione")
        ' The production timestamp text is shown only when it parses as a date. Its date and time
        ' parts are then formatted separately.
        If IsDateCris(DataEOraProduzione) Then
            InfoProduzione.Text = "Articolo prodotto in data " & FormatDateTime(DateValue(DataEOraProduzione), DateFormat.ShortDate) & " alle ore " & FormatDateTime(TimeValue(DataEOraProduzione), DateFormat.ShortTime)
        Else
            InfoProduzione.Text = ""
        End If

        ' The code in column index 3 of each component row is appended to the monitor table,
        ' except for articles for which ArticoloCheNonMovimentaMagazzino returns True. Rows are
        ' appended without clearing the table, which relies on PulisciCampi having run before.
        For I = 0 To GrigliaComponenti.RowCount - 1
            If ArticoloCheNonMovimentaMagazzino(GrigliaComponenti.Rows(I).Cells(3).FormattedValue) = False Then
                DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(GrigliaComponenti.Rows(I).Cells(3).FormattedValue)
            End If
        Next I

        AggiornaLabelAllegati()

        Modificato = False
    End Sub

    ''' <summary>
    ''' Runs only for a sheet not yet saved (Indice zero). If the typed number is already used for
    ''' the same code and year, it replaces it with the highest existing number plus one. For
    ''' example, if 7 is taken and the highest number is 12, the field becomes 13.
    ''' </summary>
    Sub ControllaSeEsisteNumeroSchedaProduzione()
        Dim ComandoMySql As New MySql.Data.MySqlClient.MySqlCommand
        Dim ReadMySql As MySql.Data.MySqlClient.MySqlDataReader

        If Not Val(Indice.Text) = 0 Then Exit Sub

        g_Comando = "Select Indice FROM TabellaSchedaProduzione " _
        & "WHERE TabellaSchedaProduzione.CodiceSchedaProduzione = '" & ConvertiInStringa(CodiceSchedaProduzione.Text) _
        & "' and year(DataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) _
        & " and TabellaSchedaProduzione.NumeroSchedaProduzione = " & Val(NumeroSchedaProduzione.Text) & ""
        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB
        ReadMySql = ComandoMySql.ExecuteReader
        ' When no sheet has this number, the typed number is kept and the second query is skipped.
        If ReadMySql.HasRows = False Then
            ReadMySql.Close()
            Exit Sub
        End If
        ReadMySql.Close()

        g_Comando = "Select NumeroSchedaProduzione FROM TabellaSchedaProduzione " _
        & "WHERE TabellaSchedaProduzione.CodiceSchedaProduzione = '" & ConvertiInStringa(CodiceSchedaProduzione.Text) _
        & "' and year(DataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) _
        & " order by NumeroSchedaProduzione desc "
        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB
        ReadMySql = ComandoMySql.ExecuteReader
        If ReadMySql.HasRows Then
            ReadMySql.Read()
            ' Reaching this point means the typed number exists, so the highest number is at least
            ' as large and the replacement takes place.
            If ReadMySql!NumeroSchedaProduzione >= Val(NumeroSchedaProduzione.Text) Then
                MsgBox("Attenzione, numero esistente. Verrà automaticamente inserito il primo numero disponibile!", MsgBoxStyle.Information)
                NumeroSchedaProduzione.Text = Val(ReadMySql!NumeroSchedaProduzione) + 1
            End If
        End If
        ReadMySql.Close()
    End Sub

End Class
