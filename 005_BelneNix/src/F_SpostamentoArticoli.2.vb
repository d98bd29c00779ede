' Lets the user create or reopen a document that moves articles from one warehouse to another,
' with header fields, warehouse combos and a grid of rows. Load prepares the controls, fills the
' lookup combos and warehouse lists, proposes the next document number, and opens a saved document
' when a global index is set. Data is read from MySQL through the shared ConnessioneDB connection,
' with the SQL text built in the shared g_Comando. The Modificato flag tracks unsaved edits, and
' Chiudi reads it to decide whether to ask about saving first. Keystrokes on the grid set
' CellaModificata, and edits to the third column refresh the totals.
Imports MySql.Data.MySqlClient

Partial Public Class F_SpostamentoArticoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the window from the shared ResizeForm.ini section named after the form. With Full
    ''' set to "No", the stored size is used and the form is centred with integer division, so a
    ''' 1080-high working area and a 600-high form give Top = 540 - 300 = 240. With "Si" the form is
    ''' maximized. Any other value, or no ini file, keeps the designer size.
    ''' </summary>
    Private Sub F_SpostamentoArticoli_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown

        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = (My.Computer.Screen.WorkingArea.Height \ 2) - (Me.Height \ 2)
                Me.Left = (My.Computer.Screen.WorkingArea.Width \ 2) - (Me.Width \ 2)
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' On Error Resume Next lets the form close even if closing the preview or saving a setting
    ''' fails.
    ''' </summary>
    Private Sub F_SpostamentoArticoli_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next

        F_AnteprimaDiStampa.Close()

        ' Boolean.GetHashCode gives 1 for True and 0 for False, so the checkbox is stored as an
        ' integer that Load reads back through Converti10.
        ScriviVarInteger("F_SpostamentoArticoli_AbilitaArticoliConQtaMaggioreDi", AbilitaArticoliConQtaMaggioreDi.Checked.GetHashCode)

        SalvaDimensioniDelForm(Name, Width, Height, WindowState)

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Backspace (8) and Ctrl+C (3) leave without setting CellaModificata. Every other key counts
    ''' as an edit.
    ''' </summary>
    Private Sub F_SpostamentoArticoli_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If GrigliaSpostamento.CurrentCell Is Nothing Then Exit Sub

        If e.KeyChar = Chr(8) Or e.KeyChar = Chr(3) Then Exit Sub

        Select Case GrigliaSpostamento.CurrentCell.ColumnIndex

            ' Enter is swallowed in columns 0, 2 and 3.
            Case 0
                If e.KeyChar = Chr(13) Then e.Handled = True

            Case 2
                If e.KeyChar = Chr(13) Then e.Handled = True

            Case 3
                If e.KeyChar = Chr(13) Then e.Handled = True
                ' In the quantity column a typed dot becomes a comma, so the value matches the
                ' decimal comma that ConvertiInNumero receives.
                If e.KeyChar = "." Then e.KeyChar = ","

        End Select

        CellaModificata = True

    End Sub

    ''' <summary>
    ''' After each key in column 3, the text being edited is converted to a number, written back to
    ''' the cell, and the totals are recomputed. Errors are ignored, which also covers having no
    ''' current cell or row.
    ''' </summary>
    Private Sub F_SpostamentoArticoli_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        On Error Resume Next

        Select Case GrigliaSpostamento.CurrentCell.ColumnIndex

            Case 3
                GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(3).Value = ConvertiInNumero(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(3).GetEditedFormattedValue(GrigliaSpostamento.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                CalcolaTotali()

        End Select

        On Error GoTo 0

    End Sub

    Private Sub F_SpostamentoArticoli_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        'ESECUZIONE CODICE AL CARICAMENTO MODULO

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm

        Me.Text = "BelneNix    -    Spostamento Articoli"

        Dim ToolTipCaption As ToolTip = New ToolTip()

        GrigliaSpostamento.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaSpostamento.DefaultCellStyle.ForeColor = Color.Black

        GrigliaTotaleArticoli.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaTotaleArticoli.DefaultCellStyle.ForeColor = Color.Black

        ' The date must be set before ProponiNumeroSpostamentoArticoli, because that query filters
        ' on the year of this text.
        DataSpostamentoArticoli.Text = Now.Date

        ProponiNumeroSpostamentoArticoli()

        ' The default quantity of 1 is shown with g_DecimaliQta decimals, for example "1,00" when
        ' two decimals are configured.
        QtaProposta.Text = FormatNumber(ConvertiInNumero("1"), g_DecimaliQta)
        QtaProposta.Enabled = False

        InserisciGiacenzaArticolo.Checked = True

        ArticoliConQtaMaggioreDi.Text = FormatNumber(ConvertiInNumero("0"), g_DecimaliQta)
        ' Restores the checkbox value saved in FormClosing, and the threshold field is only
        ' editable when the box is checked.
        AbilitaArticoliConQtaMaggioreDi.Checked = Converti10(LeggiVarInteger("F_SpostamentoArticoli_AbilitaArticoliConQtaMaggioreDi"))
        ArticoliConQtaMaggioreDi.Enabled = AbilitaArticoliConQtaMaggioreDi.Checked

        ' Resets the pending-article table to a single Codice column. PulisciCampi repeats the
        ' same reset.
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Clear()
        DataTableArticoliDaImpostareComeDaRiallinare.TableName = "ArticoliDaImpostareComeDaRiallinare"

        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Add("Codice", Type.GetType("System.String"))

        DataTableArticoliDaImpostareComeDaRiallinare.Rows.Clear()

        LabelCampo1.Text = g_NomeCampo1Articolo
        LabelCampo2.Text = g_NomeCampo2Articolo
        LabelCampo3.Text = g_NomeCampo3Articolo
        LabelCampo4.Text = g_NomeCampo4Articolo

        CaricaComboArticoli()

        CaricaMagazzini()

        DimensionaGriglia()

        CaricaRigheSpostamento()

        ' A nonzero global index means the form was opened on a saved document. It is cleared
        ' after loading so the next opening starts with a new document.
        If g_IndiceSchedaSpostamentoArticoli <> 0 Then
            PulisciCampi()
            Indice.Text = g_IndiceSchedaSpostamentoArticoli
            CaricaSpostamentoArticoli()
            g_IndiceSchedaSpostamentoArticoli = 0
        End If

        GrigliaSpostamento.Focus()
        GrigliaSpostamento.CurrentCell = GrigliaSpostamento.Item(0, 0)
        ' Clears the flag last, so filling the controls during load does not count as a user edit.
        Modificato = False
        KeyPreview = False

    End Sub

    Private Sub Indice_TextChanged(sender As System.Object, e As System.EventArgs) Handles Indice.TextChanged

        On Error Resume Next

        ' Val of an empty or zero index is 0, which marks an unsaved document. The save button
        ' then reads "Crea" and delete, print and export are disabled.
        If Val(Indice.Text) = 0 Then
            SalvaSpostamentoArticoli.Text = "Crea"
            CancellaSpostamentoArticoli.Enabled = False
            StampaSpostamentoArticoli.Enabled = False
            Esporta.Enabled = False
        Else
            SalvaSpostamentoArticoli.Text = "Salva"
            CancellaSpostamentoArticoli.Enabled = True
            StampaSpostamentoArticoli.Enabled = True
            Esporta.Enabled = True
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' The four combos are filled in step, so item i in a code list matches item i in the matching
    ''' description list.
    ''' </summary>
    Public Sub CaricaMagazzini()

        On Error Resume Next

        CodiceMagazzinoPartenza.Text = ""
        CodiceMagazzinoPartenza.Items.Clear()

        CodiceMagazzinoArrivo.Text = ""
        CodiceMagazzinoArrivo.Items.Clear()

        MagazzinoPartenza.Text = ""
        MagazzinoPartenza.Items.Clear()

        MagazzinoArrivo.Text = ""
        MagazzinoArrivo.Items.Clear()

        If g_EsistenzaPiuMagazzini = True Then
            ' Scans VMagazzini rows 1 to 20 and stops at the first row with an empty code.
            For i As Integer = 1 To 20
                If VMagazzini(i, 1) <> "" Then
                    CodiceMagazzinoPartenza.Items.Add(VMagazzini(i, 1))
                    CodiceMagazzinoArrivo.Items.Add(VMagazzini(i, 1))
                    MagazzinoPartenza.Items.Add(VMagazzini(i, 2))
                    MagazzinoArrivo.Items.Add(VMagazzini(i, 2))
                Else
                    Exit For
                End If
            Next
        Else
            CodiceMagazzinoPartenza.Items.Add(g_CodiceMagazzino)
            CodiceMagazzinoArrivo.Items.Add(g_CodiceMagazzino)
            MagazzinoPartenza.Items.Add(g_DescrizioneMagazzino)
            MagazzinoArrivo.Items.Add(g_DescrizioneMagazzino)
        End If

        ' Whatever the mode, the default warehouse is preselected as both source and destination.
        CodiceMagazzinoPartenza.Text = g_CodiceMagazzino
        CodiceMagazzinoArrivo.Text = g_CodiceMagazzino
        MagazzinoPartenza.Text = g_DescrizioneMagazzino
        MagazzinoArrivo.Text = g_DescrizioneMagazzino

        On Error GoTo 0

    End Sub

    Public Sub CaricaSpostamentoArticoli()

        Dim cn As New MySqlCommand
        Dim Dati As MySqlDataReader

        Cursor = Cursors.WaitCursor

        ' Val turns the index text into a number before it goes into the SQL. If no row matches,
        ' the header fields keep their current values.
        g_Comando = " select * from TabellaSpostamentoArticoli where indice = " & Val(Indice.Text) & " "

        cn.CommandText = g_Comando
        cn.Connection = ConnessioneDB

        Dati = cn.ExecuteReader

        If Dati.HasRows = True Then
            Dati.Read()
            NumeroSpostamentoArticoli.Text = Dati("NumeroSpostamentoArticoli")
            DataSpostamentoArticoli.Text = Dati("DataSpostamentoArticoli")
            DataRiferimentoSpostamentoArticoli.Text = Dati("DataRiferimentoSpostamentoArticoli")
            Annotazioni.Text = Dati("Annotazioni")
        End If

        Dati.Close()

        ' The grid rows are reloaded after the header, and Modificato is then cleared so the
        ' freshly loaded document is not treated as edited.
        CaricaRigheSpostamento()

        Cursor = Cursors.Default

        Modificato = False

    End Sub

    ''' <summary>
    ''' Returns True when closing may proceed. Yes saves through the click handler and returns
    ''' RegistrazioneCompletata. No returns True. Cancel leaves the initial Nothing, which is False
    ''' for a Boolean.
    ''' </summary>
    Public Function VerificaModificato() As Boolean

        VerificaModificato = Nothing

        Select Case MsgBox("Salvare le modifiche apportate?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)

            Case MsgBoxResult.Yes
                SalvaSpostamentoArticoli_Click("", AcceptButton)
                If RegistrazioneCompletata = True Then VerificaModificato = True Else VerificaModificato = False
            Case MsgBoxResult.No
                VerificaModificato = True
            Case MsgBoxResult.Cancel

        End Select

    End Function

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and focuses the
    ''' field at fault.
    ''' </summary>
    Public Function ControllaCampi() As Boolean

        ControllaCampi = True

        If IsDateCris(DataSpostamentoArticoli.Text) = False Then
            MsgBox("Attenzione data non corretta!", MsgBoxStyle.Critical)
            DataSpostamentoArticoli.Focus()
            ControllaCampi = False
            Exit Function
        End If

        If IsDateCris(DataRiferimentoSpostamentoArticoli.Text) = False Then
            MsgBox("Attenzione inserire correttamente la data di riferimento!", MsgBoxStyle.Critical)
            DataRiferimentoSpostamentoArticoli.Focus()
            ControllaCampi = False
            Exit Function
        End If

        If Val(NumeroSpostamentoArticoli.Text) <= 0 Then
            MsgBox("Attenzione numero non corretto!", MsgBoxStyle.Critical)
            NumeroSpostamentoArticoli.Focus()
            ControllaCampi = False
            Exit Function
        End If

        ' A grid with only one row is treated as having no articles to move.
        If GrigliaSpostamento.RowCount = 1 Then
            MsgBox("Attenzione, inserire gli articoli da spostare!", MsgBoxStyle.Critical)
            ControllaCampi = False
            Exit Function
        End If

    End Function

    Public Sub PulisciCampi()

        ' Emptying Indice fires Indice_TextChanged, which switches the form back to "Crea" mode.
        ' The document number is not reset here.
        Indice.Text = ""
        DataSpostamentoArticoli.Text = Now.Date
        DataRiferimentoSpostamentoArticoli.Text = ""
        Annotazioni.Text = ""
        CodiceMagazzinoPartenza.Text = g_CodiceMagazzino
        CodiceMagazzinoArrivo.Text = g_CodiceMagazzino
        MagazzinoPartenza.Text = g_DescrizioneMagazzino
        MagazzinoArrivo.Text = g_DescrizioneMagazzino

        DimensionaGriglia()

        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Clear()
        DataTableArticoliDaImpostareComeDaRiallinare.TableName = "ArticoliDaImpostareComeDaRiallinare"

        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Add("Codice", Type.GetType("System.String"))

        DataTableArticoliDaImpostareComeDaRiallinare.Rows.Clear()

        KeyPreview = False

    End Sub

    ''' <summary>
    ''' Each combo starts with a blank item so no value need be chosen. A single query ordered by
    ''' RiferimentoCombo and NumeroRiga fills the four combos, each in row order.
    ''' </summary>
    Public Sub CaricaComboArticoli()

        Dim cn As New MySqlCommand
        Dim Dati As MySqlDataReader

        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()

        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Articolo' or RiferimentoCombo = 'Campo2_Articolo' or RiferimentoCombo = 'Campo3_Articolo' or RiferimentoCombo = 'Campo4_Articolo' ORDER BY RiferimentoCombo, NumeroRiga"

        cn.CommandText = g_Comando
        cn.Connection = ConnessioneDB

        Dati = cn.ExecuteReader

        If Dati.HasRows = True Then
            Do While Dati.Read
                Select Case Dati("RiferimentoCombo")
                    Case "Campo1_Articolo"
                        Campo1.Items.Add(Dati("Descrizione"))
                    Case "Campo2_Articolo"
                        Campo2.Items.Add(Dati("Descrizione"))
                    Case "Campo3_Articolo"
                        Campo3.Items.Add(Dati("Descrizione"))
                    Case "Campo4_Articolo"
                        Campo4.Items.Add(Dati("Descrizione"))
                End Select
            Loop
        End If

        Dati.Close()

    End Sub

    ''' <summary>
    ''' Proposes the highest number already used in the same year and for the same
    ''' CodiceSpostamentoArticoli, plus one. If the highest is 41 the proposal is 42, and with no
    ''' match it is 1. DateValue raises an error if the date text is not a valid date.
    ''' </summary>
    Public Sub ProponiNumeroSpostamentoArticoli()

        Dim cn As New MySqlCommand
        Dim Dati As MySqlDataReader

        'PROPONI NUMERO DOCUMENTO
        g_Comando = " Select NumeroSpostamentoArticoli FROM TabellaSpostamentoArticoli WHERE year(DataSpostamentoArticoli) = " & Year(DateValue(DataSpostamentoArticoli.Text)) & "  and CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli order by NumeroSpostamentoArticoli desc"

        cn.CommandText = g_Comando
        cn.Parameters.AddWithValue("@CodiceSpostamentoArticoli", CodiceSpostamentoArticoli.Text)
        cn.Connection = ConnessioneDB
        Dati = cn.ExecuteReader
        If Dati.HasRows = True Then
            Dati.Read()
            NumeroSpostamentoArticoli.Text = Dati("NumeroSpostamentoArticoli") + 1
        Else
            NumeroSpostamentoArticoli.Text = "1"
        End If

        Dati.Close()

    End Sub

    ''' <summary>
    ''' The user is only asked about saving when there are unsaved edits. A False answer, from
    ''' Cancel or a failed save, keeps the form open.
    ''' </summary>
    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click

        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
        End If

        Me.Close()

    End Sub

End Class
