' Holds part of the start form: a per-user rich-text board saved to and loaded from the MySQL
' table TabellaLavagna, the toolbar that formats it, the session shutdown, and menu handlers that
' open the other forms. The board is saved only when its plain text differs from the snapshot
' taken when it gained focus. Saving and loading both build their SQL in the shared global
' g_Comando and run it on the shared connection ConnessioneDB. The toolbar buttons change the
' formatting of the current selection and then call AggiornatbrOpzioniSelezionate, which reads the
' formatting back so the buttons match the text. The document menu handlers pass the chosen
' document code to F_Documenti through shared globals before showing it.
Imports MySql.Data.MySqlClient

Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    'PER EVITARE CHE SI SELEZIONI LA RIGA DI DEFAULT QUANDO SI SELEZIONA IL FORM
    Private Sub GrigliaScadenzeAutomezziAziendali_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaScadenzeAutomezziAziendali.SelectionChanged
        ' Clearing the selection inside its own SelectionChanged handler undoes every selection as
        ' soon as it happens, so a row the user clicks is also deselected and the grid never keeps
        ' a selected row.
        GrigliaScadenzeAutomezziAziendali.ClearSelection()
    End Sub

    ''' <summary>
    ''' The form is shown before Campo1.Focus is called because a control can only take focus once
    ''' its form is visible.
    ''' </summary>
    Private Sub StampaEtichette_Click(sender As Object, e As EventArgs) Handles StampaEtichette.Click
        Me.Cursor = Cursors.WaitCursor
        F_StampaEtichette.Show()
        F_StampaEtichette.Campo1.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub SalvaContenutoLavagna()
        Dim ComandoMySQL As New MySqlCommand
        ' g_Comando is a shared global, so after this call it holds the last statement built here.
        DichiarazioniGenerali.g_Comando = "Select Indice FROM TabellaLavagna where Utente = @Utente "
        ComandoMySQL.Parameters.AddWithValue("@Utente", g_Utente)
        ComandoMySQL.CommandText = g_Comando
        ComandoMySQL.Connection = ConnessioneDB
        ' The reader keeps ConnessioneDB busy, so it is closed further down before ExecuteNonQuery
        ' runs on the same connection; the MySQL connector refuses a second command while a reader
        ' is open.
        Dim RecordsetMySQL = ComandoMySQL.ExecuteReader()

        If RecordsetMySQL.HasRows = True Then
            g_Comando = "UPDATE TabellaLavagna SET "
            ' The timestamp is formatted by ConvertiInDataEdOraPerDBMySQL and written into the SQL
            ' text, while the board text and the user are passed as parameters.
            g_Comando = g_Comando & "DataUltimaModifica = '" & FunzioniGenerali.ConvertiInDataEdOraPerDBMySQL(Now) & "', "
            g_Comando = g_Comando & "TestoLavagna = @TestoLavagna,"
            g_Comando = g_Comando & "Utente = @Utente "
            g_Comando = g_Comando & "WHERE Utente = @Utente "
        Else
            g_Comando = "INSERT INTO TabellaLavagna (DataUltimaModifica, TestoLavagna, Utente) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & FunzioniGenerali.ConvertiInDataEdOraPerDBMySQL(Now) & "', "
            g_Comando = g_Comando & "@TestoLavagna,"
            g_Comando = g_Comando & "@Utente "
            g_Comando = g_Comando & ")"
        End If

        RecordsetMySQL.Close()

        ' The parameter is added after the branch so that both statements use it; @Utente from the
        ' existing-row check is still in the collection and is used twice by the UPDATE, in SET
        ' and in WHERE.
        ComandoMySQL.Parameters.AddWithValue("@TestoLavagna", Lavagna.Rtf)

        ComandoMySQL.CommandText = g_Comando
        ComandoMySQL.Connection = ConnessioneDB
        ComandoMySQL.ExecuteNonQuery()

        ComandoMySQL.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the user's board row, if one exists, into Lavagna and shows its last-modified date;
    ''' with no row, the board and the label keep their current state. Only the first row returned
    ''' is read.
    ''' </summary>
    Public Sub CaricaContenutoLavagna()
        Dim ComandoMySQL As New MySqlCommand
        DichiarazioniGenerali.g_Comando = "Select * FROM TabellaLavagna where Utente = @Utente "
        ComandoMySQL.Parameters.AddWithValue("@Utente", g_Utente)
        ComandoMySQL.CommandText = g_Comando
        ComandoMySQL.Connection = ConnessioneDB
        Dim RecordsetMySQL = ComandoMySQL.ExecuteReader()

        If RecordsetMySQL.HasRows = True Then
            RecordsetMySQL.Read()
            ' The stored value is the Rtf that SalvaContenutoLavagna saved, passed through
            ' ConvertiTextToRTF before being assigned.
            Lavagna.Rtf = ConvertiTextToRTF(RecordsetMySQL("TestoLavagna"))
            LabelDataUltimaModificaLavagna.Text = "Ultima modifica: " & RecordsetMySQL("DataUltimaModifica")
            LabelDataUltimaModificaLavagna.Visible = True
        End If

        RecordsetMySQL.Close()
    End Sub

    ''' <summary>
    ''' Syncs the toolbar buttons with the formatting at the caret. SelectionFont is Nothing when
    ''' the selection mixes fonts, so under On Error Resume Next the reads that use it fail and are
    ''' skipped, and those buttons keep their previous state.
    ''' </summary>
    Public Sub AggiornatbrOpzioniSelezionate()
        On Error Resume Next
        tbrBold.Checked = Lavagna.SelectionFont.Bold
        tbrItalic.Checked = Lavagna.SelectionFont.Italic
        tbrUnderline.Checked = Lavagna.SelectionFont.Underline
        ' The three alignment blocks make the buttons act as a radio group: exactly one of Left,
        ' Center or Right ends up checked, because HorizontalAlignment has only these three
        ' values.
        If Lavagna.SelectionAlignment = HorizontalAlignment.Left Then
            tbrLeft.Checked = True
            tbrCenter.Checked = False
            tbrRight.Checked = False
        End If

        If Lavagna.SelectionAlignment = HorizontalAlignment.Center Then
            tbrCenter.Checked = True
            tbrLeft.Checked = False
            tbrRight.Checked = False
        End If

        If Lavagna.SelectionAlignment = HorizontalAlignment.Right Then
            tbrRight.Checked = True
            tbrLeft.Checked = False
            tbrCenter.Checked = False
        End If

        tbrFont.Text = Lavagna.SelectionFont.Name

        tbrElenchiPuntati.Checked = Lavagna.SelectionBullet
        ' Moving the caret into text without bullets resets both indents to 0, so the indentation
        ' of that text is cleared just by selecting it.
        If Lavagna.SelectionBullet = False Then
            Lavagna.BulletIndent = 0
            Lavagna.SelectionIndent = 0
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Toggles bold on the selection and rebuilds the style from the current italic and underline
    ''' flags. Example: for bold italic text, the style starts as Regular and has Italic added,
    ''' giving italic only. Only bold, italic and underline are rebuilt into the new font. Nothing
    ''' changes when the selection mixes fonts, because SelectionFont is Nothing then.
    ''' </summary>
    Private Sub tbrBold_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrBold.Click

        Dim fntBase As Font
        Dim fntStyle As FontStyle

        If Not Lavagna.SelectionFont Is Nothing Then
            fntBase = Lavagna.SelectionFont
            If Lavagna.SelectionFont.Bold Then
                fntStyle = FontStyle.Regular
            Else
                fntStyle = FontStyle.Bold
            End If
            If Lavagna.SelectionFont.Italic Then fntStyle = fntStyle Or FontStyle.Italic
            If Lavagna.SelectionFont.Underline Then fntStyle = fntStyle Or FontStyle.Underline
            Lavagna.SelectionFont = New Font(fntBase.FontFamily, fntBase.Size, fntStyle)
        End If
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Toggles italic in the same way as the bold button. Example: for plain underlined text, the
    ''' style starts as Italic and has Underline added, giving italic underline.
    ''' </summary>
    Private Sub tbrItalic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrItalic.Click
        Dim fntBase As Font
        Dim fntStyle As FontStyle

        If Not Lavagna.SelectionFont Is Nothing Then
            fntBase = Lavagna.SelectionFont
            If Lavagna.SelectionFont.Italic Then
                fntStyle = FontStyle.Regular
            Else
                fntStyle = System.Drawing.FontStyle.Italic
            End If
            If Lavagna.SelectionFont.Underline Then fntStyle = fntStyle Or FontStyle.Underline
            If Lavagna.SelectionFont.Bold Then fntStyle = fntStyle Or FontStyle.Bold
            Lavagna.SelectionFont = New Font(fntBase.FontFamily, fntBase.Size, fntStyle)
        End If
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Toggles underline in the same way. Example: for bold underlined text, the style starts as
    ''' Regular and has Bold added, giving bold without underline.
    ''' </summary>
    Private Sub tbrUnderline_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrUnderline.Click

        Dim fntBase As Font
        Dim fntStyle As FontStyle

        If Not Lavagna.SelectionFont Is Nothing Then
            fntBase = Lavagna.SelectionFont
            If Lavagna.SelectionFont.Underline Then
                fntStyle = FontStyle.Regular
            Else
                fntStyle = FontStyle.Underline
            End If
            If Lavagna.SelectionFont.Italic Then fntStyle = fntStyle Or FontStyle.Italic
            If Lavagna.SelectionFont.Bold Then fntStyle = fntStyle Or FontStyle.Bold
            Lavagna.SelectionFont = New Font(fntBase.FontFamily, fntBase.Size, fntStyle)
        End If
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' The dialog opens with the selection's font; when the selection mixes fonts it gets Nothing
    ''' and opens with its own default. Only an OK result writes the chosen font to the selection
    ''' and to the font box.
    ''' </summary>
    Private Sub tbrFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrFont.Click

        If Not Lavagna.SelectionFont Is Nothing Then
            FontDialog1.Font = Lavagna.SelectionFont
        Else
            FontDialog1.Font = Nothing
        End If

        FontDialog1.ShowApply = True
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Lavagna.SelectionFont = FontDialog1.Font
            tbrFont.Text = FontDialog1.Font.Name
        End If
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' The buttons are set directly and then read back by AggiornatbrOpzioniSelezionate; both steps
    ''' lead to the same state. The Center and Right handlers below work the same way.
    ''' </summary>
    Private Sub tbrLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrLeft.Click
        Lavagna.SelectionAlignment = HorizontalAlignment.Left
        tbrLeft.Checked = True
        tbrCenter.Checked = False
        tbrRight.Checked = False
        AggiornatbrOpzioniSelezionate()
    End Sub

    Private Sub tbrCenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrCenter.Click
        Lavagna.SelectionAlignment = HorizontalAlignment.Center
        tbrCenter.Checked = True
        tbrLeft.Checked = False
        tbrRight.Checked = False
        AggiornatbrOpzioniSelezionate()
    End Sub

    Private Sub tbrRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrRight.Click
        Lavagna.SelectionAlignment = HorizontalAlignment.Right
        tbrRight.Checked = True
        tbrLeft.Checked = False
        tbrCenter.Checked = False
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' The dialog starts from the control's ForeColor, not from the colour of the selection, and
    ''' only the selection is recoloured.
    ''' </summary>
    Private Sub tbrColore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrColore.Click
        ColorDialog1.Color = Lavagna.ForeColor
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Lavagna.SelectionColor = ColorDialog1.Color
        End If
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Handles tbrElenchiPuntati even though the method name differs. Turning bullets on sets both
    ''' the bullet indent and the selection indent to 10 pixels; turning them off resets both to 0.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrElenchiPuntati.Click
        If Lavagna.SelectionBullet Then
            Lavagna.BulletIndent = 0
            Lavagna.SelectionIndent = 0
            Lavagna.SelectionBullet = False
            tbrElenchiPuntati.Checked = False
        Else
            Lavagna.BulletIndent = 10
            Lavagna.SelectionIndent = 10
            Lavagna.SelectionBullet = True
            tbrElenchiPuntati.Checked = True
        End If
        AggiornatbrOpzioniSelezionate()
    End Sub

    Private Sub Lavagna_GotFocus(sender As Object, e As EventArgs) Handles Lavagna.GotFocus
        ' This snapshot of the plain text is compared in LostFocus to decide whether to save.
        TestoLavagnaTMP = Lavagna.Text
    End Sub

    Private Sub Lavagna_KeyDown(sender As Object, e As KeyEventArgs) Handles Lavagna.KeyDown
        ' Swallows arrow keys that would move past the edges of the text: Up on the first line,
        ' Down on the last line, Right at the end and Left at the start. Example: with the caret
        ' at index 0, Left is marked Handled and ignored. KeyData is compared exactly, so arrows
        ' combined with Shift or Ctrl are not blocked.
        If (Lavagna.GetLineFromCharIndex(Lavagna.SelectionStart) = 0 And e.KeyData = Keys.Up) _
         Or (Lavagna.GetLineFromCharIndex(Lavagna.SelectionStart) = Lavagna.GetLineFromCharIndex(Lavagna.TextLength) And e.KeyData = Keys.Down) _
         Or (Lavagna.SelectionStart = Lavagna.TextLength And e.KeyData = Keys.Right) _
         Or (Lavagna.SelectionStart = 0 And e.KeyData = Keys.Left) Then

            e.Handled = True
        End If
    End Sub

    Private Sub Lavagna_LostFocus(sender As Object, e As EventArgs) Handles Lavagna.LostFocus
        ' Only Text is compared, so a change of formatting alone, such as toggling bold, does not
        ' trigger a save.
        If TestoLavagnaTMP <> Lavagna.Text Then SalvaContenutoLavagna()
    End Sub

    Private Sub Lavagna_SelectionChanged(sender As Object, e As EventArgs) Handles Lavagna.SelectionChanged
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Resets the toolbar to its defaults: the control's base font name, left alignment, and no
    ''' styles or bullets. The text itself is not changed.
    ''' </summary>
    Public Sub PulisciSelezioniRichText()
        tbrFont.Text = Lavagna.Font.Name
        tbrLeft.Checked = True
        tbrCenter.Checked = False
        tbrRight.Checked = False
        tbrBold.Checked = False
        tbrItalic.Checked = False
        tbrUnderline.Checked = False
        tbrElenchiPuntati.Checked = False
    End Sub

    ''' <summary>
    ''' Stores the string in a DataObject under the Rtf format and reads it back under the same
    ''' format, so the content passes through as given; the Object result is converted to String on
    ''' return.
    ''' </summary>
    Private Function ConvertiTextToRTF(ByVal RTFtext As String) As String
        Dim RTFdata As IDataObject
        RTFdata = New DataObject()
        RTFdata.SetData(DataFormats.Rtf, RTFtext)
        Return RTFdata.GetData(DataFormats.Rtf)
    End Function

    Private Sub TerminaSessione_Click(sender As Object, e As EventArgs) Handles TerminaSessione.Click

        ' While the local FE update flag is set, the session is not ended: a warning is shown and
        ' CliccatoSuX is reset to False.
        If g_AggiornamentoSituazioneLocaleFEInCorso Then
            MsgBox("Aggiornamento situazione locale FE in corso, riprovare più tardi ...", MsgBoxStyle.Exclamation)
            Me.Cursor = Cursors.Default
            CliccatoSuX = False
        Else

            ' The log entry and the cleanup of old log records happen only when operation logging
            ' is enabled.
            If g_DisabilitaLogOperazioni = False Then
                'SCRIVO NEL LOG LA TERMINAZIONE DELLA SESSIONE
                FunzioniGenerali.ScriviLog(g_Utente, My.Computer.Name, Now,
                                        "Termina sessione", True)

                'VERIFICO SE CI SONO RECORDS VECCHI E LI CANCELLO
                FunzioniGenerali.CancellareRecordVecchiLog()
            End If

            ' Set before the forms close, so that the main window's closing saves the session's
            ' settings (SalvaVariabiliInDB) as in "Cambia database / utente".
            g_PuoiChiudereFormPrimoAvvio = True

            'CHIUDO TUTTI I FORM
            ' The hidden start form stays (its closing closes the connections): the main window
            ' closes last, saving before the connections close.
            FunzioniGenerali.ChiudiTuttiFormAperti("F_SelezioneDatabase")

            ' This form is closed before the connections are closed, so any saving its closing
            ' handlers do still has an open connection.
            Me.Close()

            ' Both connections are closed here because the End statement that follows stops the
            ' program at once, without raising further form closing events.
            If ConnessioneDB.State = ConnectionState.Open Then
                ConnessioneDB.Close()
            End If

            If ConnessioneDB_FILE.State = ConnectionState.Open Then
                ConnessioneDB_FILE.Close()
            End If

            End
        End If
    End Sub

    ''' <summary>
    ''' The Name of the clicked menu item is used as the document code, and "Uscita" is stored as
    ''' the ordering. The names Ordinamento and AltriDocumenti open other forms instead and clear
    ''' the code. When F_Documenti is already visible, the code is written into its combo and the
    ''' global is cleared. When F_Documenti is shown fresh, the code stays in the global.
    ''' </summary>
    Private Sub ApriNuovoDocumentoSelezionato_Click(sender As Object, e As EventArgs) Handles ApriNuovoDocumentoSelezionato.Click
        'PER EVITARE ERRORI DI NOTHING REFERENCE
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        g_OrdinamentoDocumentiAvvio = "Uscita"
        g_CodiceDocumentoSelezionatoInGrigliaAvvio = CType(sender, ToolStripMenuItem).Name

        If g_CodiceDocumentoSelezionatoInGrigliaAvvio = "Ordinamento" Then
            F_OrdinamentoDocumenti.ShowDialog()
            g_CodiceDocumentoSelezionatoInGrigliaAvvio = ""
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If g_CodiceDocumentoSelezionatoInGrigliaAvvio = "AltriDocumenti" Then
            F_TabellaDocumenti.Show()
            g_CodiceDocumentoSelezionatoInGrigliaAvvio = ""
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If F_Documenti.Visible = True Then
            F_Documenti.CodiceDocumento.Text = g_CodiceDocumentoSelezionatoInGrigliaAvvio
            ' Setting Text selects the matching item in CodiceDocumento, and Doc takes the same
            ' index, so both lists must be in the same order; with no match the index is -1.
            F_Documenti.Doc.SelectedIndex = F_Documenti.CodiceDocumento.SelectedIndex
            g_CodiceDocumentoSelezionatoInGrigliaAvvio = ""
        Else
            F_Documenti.Show()
        End If

        F_Documenti.WindowState = FormWindowState.Normal
        F_Documenti.RagioneSociale.Focus()
        Me.Cursor = Cursors.Default

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Follows the same path as the outgoing handler above, but stores "Ingresso" as the ordering.
    ''' </summary>
    Private Sub ApriNuovoDocumentoIngressoSelezionato_Click(sender As Object, e As EventArgs) Handles ApriNuovoDocumentoIngressoSelezionato.Click
        'PER EVITARE ERRORI DI NOTHING REFERENCE
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        g_OrdinamentoDocumentiAvvio = "Ingresso"
        g_CodiceDocumentoSelezionatoInGrigliaAvvio = CType(sender, ToolStripMenuItem).Name

        If g_CodiceDocumentoSelezionatoInGrigliaAvvio = "Ordinamento" Then
            F_OrdinamentoDocumenti.ShowDialog()
            g_CodiceDocumentoSelezionatoInGrigliaAvvio = ""
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If g_CodiceDocumentoSelezionatoInGrigliaAvvio = "AltriDocumenti" Then
            F_TabellaDocumenti.Show()
            g_CodiceDocumentoSelezionatoInGrigliaAvvio = ""
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If F_Documenti.Visible = True Then
            F_Documenti.CodiceDocumento.Text = g_CodiceDocumentoSelezionatoInGrigliaAvvio
            F_Documenti.Doc.SelectedIndex = F_Documenti.CodiceDocumento.SelectedIndex
            g_CodiceDocumentoSelezionatoInGrigliaAvvio = ""
        Else
            F_Documenti.Show()
        End If

        F_Documenti.WindowState = FormWindowState.Normal
        F_Documenti.RagioneSociale.Focus()
        Me.Cursor = Cursors.Default

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Does nothing when no default code is set. Otherwise it opens F_Documenti like the menu
    ''' handlers, using g_CodiceDocumentoPredefinito, which is never cleared here.
    ''' </summary>
    Public Sub ApriNuovoDocumentoPredefinito()
        'PER EVITARE ERRORI DI NOTHING REFERENCE
        On Error Resume Next
        If g_CodiceDocumentoPredefinito = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If F_Documenti.Visible = True Then
            F_Documenti.CodiceDocumento.Text = g_CodiceDocumentoPredefinito
            F_Documenti.Doc.SelectedIndex = F_Documenti.CodiceDocumento.SelectedIndex
        Else
            F_Documenti.Show()
        End If
        F_Documenti.WindowState = FormWindowState.Normal
        F_Documenti.RagioneSociale.Focus()
        Me.Cursor = Cursors.Default
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Has the same body as ApriNuovoDocumentoPredefinito: it uses the same default code and does
    ''' not set g_OrdinamentoDocumentiAvvio.
    ''' </summary>
    Public Sub ApriNuovoDocumentoIngressoPredefinito()
        'PER EVITARE ERRORI DI NOTHING REFERENCE
        On Error Resume Next
        If g_CodiceDocumentoPredefinito = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If F_Documenti.Visible = True Then
            F_Documenti.CodiceDocumento.Text = g_CodiceDocumentoPredefinito
            F_Documenti.Doc.SelectedIndex = F_Documenti.CodiceDocumento.SelectedIndex
        Else
            F_Documenti.Show()
        End If
        F_Documenti.WindowState = FormWindowState.Normal
        F_Documenti.RagioneSociale.Focus()
        Me.Cursor = Cursors.Default
        On Error GoTo 0
    End Sub

    Private Sub StoricoDocumentiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StoricoDocumenti.Click
        'PER EVITARE ERRORI DI NOTHING REFERENCE
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        F_ElencoDocumenti.Show()
        F_ElencoDocumenti.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
        F_ElencoDocumenti.CodiceDocumento.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Any open F_Documenti is closed first, so it opens again with g_FormDocumentiApertoDaBanco
    ''' set. F_Banco is then shown, F_Documenti is shown minimized behind it, and focus goes to the
    ''' counter's Codice field.
    ''' </summary>
    Private Sub VenditaAlBanco_Click(sender As Object, e As EventArgs) Handles VenditaAlBanco.Click
        Me.Cursor = Cursors.WaitCursor

        If VerificaFormAperto("F_Documenti") = True Then
            F_Documenti.Close()
        End If

        g_FormDocumentiApertoDaBanco = True

        F_Banco.Show()
        ' WindowState is set before and after Show so the form stays minimized both when it is
        ' newly created and when it already exists.
        F_Documenti.WindowState = FormWindowState.Minimized
        F_Documenti.Show()
        F_Documenti.WindowState = FormWindowState.Minimized

        F_Banco.Codice.Focus()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub NuovaAnagrafica_Click(sender As Object, e As EventArgs) Handles NuovaAnagrafica.Click
        Me.Cursor = Cursors.WaitCursor
        F_SchedaAnagrafica.Show()
        F_SchedaAnagrafica.WindowState = FormWindowState.Normal
        ' With automatic code proposal on, focus skips the code field and goes to RagioneSociale.
        If F_SchedaAnagrafica.ProponiCodiceAutomaticamente.Checked Then
            F_SchedaAnagrafica.RagioneSociale.Focus()
        Else
            F_SchedaAnagrafica.Codice.Focus()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ElencoAnagrafiche_Click(sender As Object, e As EventArgs) Handles ElencoAnagrafiche.Click
        'PER EVITARE ERRORI DI NOTHING REFERENCE
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Setting WindowState to Normal after Show restores a form that was left minimized; focus
        ' is set only after the form is visible.
        F_ElencoAnagrafiche.Show()
        F_ElencoAnagrafiche.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
        F_ElencoAnagrafiche.Tipologia.Focus()
        On Error GoTo 0
    End Sub

    Private Sub NuovoArticolo_Click(sender As Object, e As EventArgs) Handles NuovoArticolo.Click
        Me.Cursor = Cursors.WaitCursor
        F_SchedaArticolo.Show()
        F_SchedaArticolo.WindowState = FormWindowState.Normal
        F_SchedaArticolo.Codice.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Magazzin_Click(sender As Object, e As EventArgs) Handles Magazzin.Click
        Me.Cursor = Cursors.WaitCursor
        F_Magazzino.Show()
        F_Magazzino.WindowState = FormWindowState.Normal

        F_Magazzino.ComboPrezzo.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Statistiche_Click(sender As Object, e As EventArgs) Handles Statistiche.Click
        Me.Cursor = Cursors.WaitCursor
        F_StatisticheNEW.Show()
        F_StatisticheNEW.WindowState = FormWindowState.Normal

        F_StatisticheNEW.Dal.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PrimaNota_Click(sender As Object, e As EventArgs) Handles PrimaNota.Click
        Me.Cursor = Cursors.WaitCursor
        F_PrimaNota.Show()
        F_PrimaNota.WindowState = FormWindowState.Normal

        F_PrimaNota.Data.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Scadenzario_Click(sender As Object, e As EventArgs) Handles Scadenzario.Click
        Me.Cursor = Cursors.WaitCursor
        F_Scadenzario.Show()
        F_Scadenzario.WindowState = FormWindowState.Normal

        F_Scadenzario.Dal.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Analisi_Click(sender As Object, e As EventArgs) Handles Analisi.Click
        Me.Cursor = Cursors.WaitCursor
        ' The size is read from an ini file in the shared folder when that file exists, and the
        ' form is centred; otherwise the form opens maximized. The ini values are converted to
        ' integers for Width and Height.
        If Dir(g_CartellaCondivisa & "\ResizeFormAnalisi.ini") <> "" Then
            F_Analisi.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeFormAnalisi.ini", "ResizeFormAnalisi", "FormAnalisiWidth", "", False)
            F_Analisi.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeFormAnalisi.ini", "ResizeFormAnalisi", "FormAnalisiHeight", "", False)
            F_Analisi.StartPosition = FormStartPosition.CenterScreen
        Else
            F_Analisi.WindowState = FormWindowState.Maximized
        End If

        F_Analisi.Show()

        F_Analisi.Tipo.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub VisitaIlSitoWeb_Click(sender As Object, e As EventArgs) Handles VisitaIlSitoWeb.Click
        'PER EVITARE ERRORI DI NOTHING REFERENCE
        On Error Resume Next
        'PROVO AD APRIRLO SU CHROME
        If ChromeInstallato() <> "" Then
            System.Diagnostics.Process.Start(ChromeInstallato(), "https://www.sitoprodotto.example")
        Else
            System.Diagnostics.Process.Start("https://www.sitoprodotto.example")
        End If
        On Error GoTo 0
    End Sub

    Private Sub CronologiaAggiornamentiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CronologiaAggiornamenti.Click
        'PER EVITARE ERRORI DI NOTHING REFERENCE
        On Error Resume Next
        'PROVO AD APRIRLO SU CHROME
        If ChromeInstallato() <> "" Then
            System.Diagnostics.Process.Start(ChromeInstallato(), "https://www.sitoprodotto.example/it/cronologiaaggiornamenti")
        Else
            System.Diagnostics.Process.Start("https://www.sitoprodotto.example/it/cronologiaaggiornamenti")
        End If
        On Error GoTo 0
    End Sub

    Private Sub Forum_Click(sender As Object, e As EventArgs) Handles Forum.Click
        'PER EVITARE ERRORI DI NOTHING REFERENCE
        On Error Resume Next
        'PROVO AD APRIRLO SU CHROME
        If ChromeInstallato() <> "" Then
            System.Diagnostics.Process.Start(ChromeInstallato(), "https://supporto.sitoprodotto.example")
        Else
            System.Diagnostics.Process.Start("https://supporto.sitoprodotto.example")
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Follows the same show, restore and focus steps as the other form launchers, with focus on
    ''' DataRiferimento.
    ''' </summary>
    Private Sub NuovaSchedaProduzione_Click(sender As Object, e As EventArgs) Handles NuovaSchedaProduzione.Click
        Me.Cursor = Cursors.WaitCursor
        F_SchedaProduzione.Show()
        F_SchedaProduzione.WindowState = FormWindowState.Normal
        F_SchedaProduzione.DataRiferimento.Focus()
        Me.Cursor = Cursors.Default
    End Sub
End Class
