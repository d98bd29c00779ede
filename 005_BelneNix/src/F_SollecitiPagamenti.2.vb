' Lets the user pick payment deadlines in a grid, fill a reminder from a stored template and open
' a print preview of it; the form's size is kept between sessions in ResizeForm.ini in the shared
' folder. On load it fills the year list, makes sure at least one template exists, runs the other
' loading routines and refreshes the grid. The template index and name lists are filled by one
' query in the same order. The preview needs a non-empty body and one or more selected deadlines
' that all belong to one customer.
Imports MySql.Data.MySqlClient
Partial Public Class F_SollecitiPagamenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Width, height and window state are stored under the form's name so that the Shown handler
    ''' can read them back on the next opening.
    ''' </summary>
    Private Sub F_SollecitiPagamenti_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'salva dimensioni del form
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)

    End Sub

    Private Sub F_SollecitiPagamenti_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        'recupera dimensioni del form
        If (IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini")) Then

            ' Full = "No" restores the saved width and height and centres the form, "Si" maximises
            ' it, and any other value, or a missing file, leaves the designer size.
            If (LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No") Then
                Me.Width = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False))
                Me.Height = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False))
                ' Centring example: with a working area 1080 high and a form 600 high, Top = 540 -
                ' 300 = 240.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If (LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si") Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If

    End Sub

    Private Sub F_SollecitiPagamenti_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' The column grows and shrinks with the form: at width 1280 it is 495, and at 1440 it
        ' becomes 655.
        ColumnAnagrafica.Width = Me.Width - 1280 + 495
    End Sub


    Private Sub F_LettereSollecitoPagamento_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        Dim i As Integer

        If g_IconaFormImposta Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Solleciti Pagamenti"

        Dim SuggerimentoSuToolTip As New ToolTip()

        SuggerimentoSuToolTip.SetToolTip(Me.ReimpostaModelliDefault, "Reimposta i modelli di default")

        'carica proprietà incollate da "Griglia"
        Me.Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Me.Griglia.DefaultCellStyle.ForeColor = Color.Black


        'carica anni
        Anno.Items.Add("")
        ' Running i from -1 to 10 lists next year first and then back to ten years ago, so there
        ' are twelve years after the blank entry.
        For i = -1 To 10
            Anno.Items.Add(Year(Now()) - i)
        Next


        ControllaEsistenzaModelloDefault()

        CaricaCodiciBanche()

        CaricaModelliSolleciti()

        CaricaComboRagioneSociale()

        AggiornaGriglia()

    End Sub

    Sub ControllaEsistenzaModelloDefault()

        Dim Comando As New MySqlCommand
        Dim MyRs As MySqlDataReader
        Dim QuerySql As String = ""

        ' Only rows with Indice > 0 count as templates. When none exist, two defaults named
        ' Lettera and Email are inserted, with bodies taken from the default RTF text boxes.
        g_Comando = " select Indice from TabellaModelliSollecitoPagamento where Indice > 0 "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MyRs = Comando.ExecuteReader
        If MyRs.HasRows = False Then

            QuerySql &= "INSERT INTO TabellaModelliSollecitoPagamento (Nome, Corpo, InserisciTotale) "
            QuerySql &= "VALUES ("
            QuerySql &= "'Lettera', "
            QuerySql &= "'" & Trim(ConvertiInStringa(TestoRTFModelloLetteraSollecitoDefault.Text)) & "', "
            ' GetHashCode on a Boolean gives 1 for True and 0 for False, so the column gets a
            ' numeric flag.
            QuerySql &= "" & InserisciTotaleScadenze.Checked.GetHashCode & " "
            QuerySql &= "); "

            QuerySql &= "INSERT INTO TabellaModelliSollecitoPagamento (Nome, Corpo, InserisciTotale) "
            QuerySql &= "VALUES ("
            QuerySql &= "'Email', "
            QuerySql &= "'" & Trim(ConvertiInStringa(TestoRTFModelloEmailSollecitoDefault.Text)) & "', "
            QuerySql &= "" & InserisciTotaleScadenze.Checked.GetHashCode & " "
            QuerySql &= "); "

        End If
        ' The reader has to be closed before another command can run on the same connection.
        MyRs.Close()

        ' QuerySql stays empty when templates already exist, so nothing is written.
        If Not QuerySql = "" Then
            Comando.CommandText = QuerySql
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If

    End Sub


    Sub CaricaModelliSolleciti()

        Dim Comando As New MySqlCommand
        Dim MyRs As MySqlDataReader
        Dim NomeSalvato As String
        Dim IndiceSalvato As String

        ' The typed text is saved before Items.Clear and put back afterwards, so reloading the
        ' list does not lose the current entry.
        NomeSalvato = Nome.Text
        Nome.Text = ""
        Nome.Items.Clear()
        Nome.Text = NomeSalvato

        IndiceSalvato = Indice.Text
        Indice.Text = ""
        Indice.Items.Clear()
        Indice.Text = IndiceSalvato

        g_Comando = " select Indice, Nome from TabellaModelliSollecitoPagamento where Indice > 0 ORDER by Nome "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MyRs = Comando.ExecuteReader
        If MyRs.HasRows Then
            While MyRs.Read
                ' Index and name are added together, so position n in Indice matches position n in
                ' Nome.
                Indice.Items.Add(MyRs.Item("Indice"))
                Nome.Items.Add(MyRs.Item("Nome"))
            End While
        End If
        MyRs.Close()

    End Sub
    Private Sub Indice_TextChanged(sender As System.Object, e As System.EventArgs) Handles Indice.TextChanged

        On Error Resume Next

        ' Val gives 0 for empty or non-numeric text, which puts the button in create mode; any
        ' other index means the edits go to an existing template.
        If Val(Indice.Text) = 0 Then
            Registra.Text = "Crea"
            Registra.BackColor = Nuovo.BackColor
            Registra.UseVisualStyleBackColor = True
            Nome.BackColor = Color.White
        Else
            Registra.Text = "Salva Modifiche"
            Registra.UseVisualStyleBackColor = True
            Registra.BackColor = ColoreInfo.BackColor
            Nome.BackColor = RagioneSociale.BackColor
        End If

        On Error GoTo 0

    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub


    Private Sub CreaPDF_Click(sender As System.Object, e As System.EventArgs) Handles CreaPDF.Click


        On Error GoTo Errore

        ' The Read licence stops here before any check or write.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Trim(Corpo.Text) = "" Then
            MsgBox("Attenzione il corpo deve esser valorizzato!", MsgBoxStyle.Critical)
            Nome.Focus()
            Exit Sub
        End If

        If Not ControllaSeSelezionataAlmenoUnaScadenza() Then

            MsgBox("Selezionare le scadenze da inserire!", vbExclamation)

        Else

            ' The body is prepared before the single-customer check, so it runs even when that
            ' check then stops the preview.
            PreparaCorpoDaInviare()

            If Not LeScadenzeFannoParteDellaStessaAnagrafica Then

                MsgBox("Attenzione! Sono state selezionate scadenze appartenenti a clienti diversi.", vbExclamation)

            Else

                ' vbDefaultButton2 makes No the default, so pressing Enter leaves the deadlines
                ' unmarked.
                If MsgBox("Impostare i solleciti delle scadenze selezionate come inviati?", vbYesNo + vbQuestion + vbDefaultButton2) = vbYes Then
                    ImpostaScadenzeComeInviate()
                End If

                ' StampaSollecitoPagamento prints the letter in the group header of the rows it reads
                ' from the MySQL TabellaStampa, so one row is written there for this letter.
                Dim ComandoStampa As New MySqlCommand
                ' Delete and insert run in one command, so the table holds only this letter's row,
                ' and the company name goes in as a parameter instead of being concatenated.
                ComandoStampa.CommandText = "DELETE from TabellaStampa; INSERT INTO TabellaStampa (Descrizione, Grassetto) VALUES (@Descrizione, 0)"
                ComandoStampa.Parameters.AddWithValue("@Descrizione", RagioneSociale.Text)
                ComandoStampa.Connection = ConnessioneDB
                ComandoStampa.ExecuteNonQuery()
                ComandoStampa.Dispose()

                ' The preview form reads the report name from this global, so it must be set
                ' before Show.
                g_ReportStampa = "StampaSollecitoPagamento"
                F_AnteprimaDiStampa.Show()

            End If

        End If

        Exit Sub

Errore:
        ' Any runtime error in the handler jumps here, shows its message and ends the handler.
        MsgBox(Err.Description)

    End Sub

End Class
