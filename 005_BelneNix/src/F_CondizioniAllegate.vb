' Lets the user create, edit, delete and print named attached-conditions documents whose rich-text
' bodies are stored in TabellaCondizioniAllegate, using the shared MySQL connection ConnessioneDB.
' On load it adds a sample record if the table is empty, then fills the parallel Nome and Indice
' combo boxes. Choosing a name copies the matching Indice, which loads the body into the Corpo
' rich-text box and switches the save button between creating and saving. Toolbar handlers format
' the current Corpo selection, then call one shared refresh routine so the button states match the
' selection. Each query builds its SQL in the global g_Comando and closes its reader before the
' next command runs.
Imports MySql.Data.MySqlClient
Imports System.IO

Public Class F_CondizioniAllegate

    ''' <summary>
    ''' Saves the current width, height and window state under the form's name when the form closes.
    ''' </summary>
    Private Sub F_CondizioniAllegate_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FunzioniGenerali.SalvaDimensioniDelForm(Me.Name, CStr(Me.Width), CStr(Me.Height), Me.WindowState)
    End Sub

    ''' <summary>
    ''' Restores the size from ResizeForm.ini in the shared folder, keyed by the form's name. If the
    ''' file is missing, or Full is neither "No" nor "Si", the designer size is kept.
    ''' </summary>
    Private Sub F_CondizioniAllegate_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        If File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then

            ' "No" means a normal window: apply the stored size and centre it. A missing or
            ' non-numeric Width or Height makes CInt throw here.
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False))
                Me.Height = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False))

                ' Integer division centres the form in the working area. For example, a working
                ' height of 1040 and a form height of 600 give Top = 520 - 300 = 220.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2

            Else

                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' The sample record must exist before CaricaDocumenti runs, so that a first launch on an empty
    ''' table already lists one document.
    ''' </summary>
    Private Sub F_CondizioniAllegate_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Condizioni Allegate Documenti"
        ControllaEsistenzaModelloDefault()

        CaricaDocumenti()

    End Sub

    ''' <summary>
    ''' Inserts one sample document, "Condizioni Generali (esempio)", when the table has no row with
    ''' Indice above 0. Its body is the trimmed Text of TestoRTFDocumentoDefault. It is later read
    ''' back through Corpo.Rtf like any saved body.
    ''' </summary>
    Sub ControllaEsistenzaModelloDefault()
        Dim MyCmd As New MySqlCommand

        Dim Inesistente As Boolean

        g_Comando = " select Indice from TabellaCondizioniAllegate where Indice > 0 "

        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB
        Dim MyRd As MySqlDataReader = MyCmd.ExecuteReader
        Inesistente = False
        If Not MyRd.HasRows Then
            Inesistente = True
        End If
        ' The reader is closed before the insert runs on the same command and connection, because
        ' a MySQL connection cannot run a second command while a reader is open.
        MyRd.Close()
        If Inesistente = True Then
            g_Comando = "INSERT INTO TabellaCondizioniAllegate (Nome, Corpo) "
            g_Comando = g_Comando + "VALUES ("
            g_Comando = g_Comando + "'Condizioni Generali (esempio)', "
            g_Comando = g_Comando + "@Corpo "
            g_Comando = g_Comando + ") "

            MyCmd.CommandText = g_Comando
            MyCmd.Connection = ConnessioneDB
            MyCmd.Parameters.AddWithValue("@Corpo", Trim(TestoRTFDocumentoDefault.Text))
            MyCmd.ExecuteNonQuery()
            MyCmd.Dispose()
        End If


    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Syncs every toolbar button with the formatting at the caret or selection. When the selection
    ''' mixes fonts, SelectionFont is Nothing and the font lines fail. On Error Resume Next skips
    ''' each failing line and continues, so the alignment and bullet states are still updated.
    ''' </summary>
    Sub AggiornatbrOpzioniSelezionate()
        On Error Resume Next
        '--- stato bottoni Bold, Italic e Underline ---
        tbrBold.Checked = Corpo.SelectionFont.Bold
        tbrItalic.Checked = Corpo.SelectionFont.Italic
        tbrUnderline.Checked = Corpo.SelectionFont.Underline

        '--- stato bottoni allineamento ---
        If Corpo.SelectionAlignment = HorizontalAlignment.Left Then
            tbrLeft.Checked = True
            tbrCenter.Checked = False
            tbrRight.Checked = False
        End If
        If Corpo.SelectionAlignment = HorizontalAlignment.Center Then
            tbrCenter.Checked = True
            tbrLeft.Checked = False
            tbrRight.Checked = False
        End If
        If Corpo.SelectionAlignment = HorizontalAlignment.Right Then
            tbrRight.Checked = True
            tbrLeft.Checked = False
            tbrCenter.Checked = False
        End If


        '--- stato bottone font ---
        tbrFont.Text = Corpo.SelectionFont.Name


        '--- stato bottone e rientro elenco puntato ---
        tbrElenchiPuntati.Checked = Corpo.SelectionBullet

        ' Outside a bulleted paragraph the indents go back to 0, so moving the caret off a list
        ' does not carry the list indent into plain text.
        If Corpo.SelectionBullet = False Then
            Corpo.BulletIndent = 0
            Corpo.SelectionIndent = 0
        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Toggles bold only. The new style starts from Regular or Bold, and any italic or underline
    ''' already present is ORed back in. For example, a bold italic selection becomes Regular Or
    ''' Italic, which is Italic. Nothing changes when SelectionFont is Nothing, i.e. for mixed
    ''' fonts.
    ''' </summary>
    Private Sub tbrBold_Click(sender As System.Object, e As System.EventArgs) Handles tbrBold.Click
        Dim oldFont As Font
        Dim newStyle As FontStyle

        If Corpo.SelectionFont Is Nothing = False Then
            oldFont = Corpo.SelectionFont

            If Corpo.SelectionFont.Bold Then
                newStyle = FontStyle.Regular
            Else
                newStyle = FontStyle.Bold
            End If
            If Corpo.SelectionFont.Italic Then
                newStyle = newStyle Or FontStyle.Italic
            End If
            If Corpo.SelectionFont.Underline Then
                newStyle = newStyle Or FontStyle.Underline
            End If

            Corpo.SelectionFont = New Font(oldFont.FontFamily, oldFont.Size, newStyle)
        End If

        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Same pattern as tbrBold_Click: italic is flipped and the existing underline and bold flags
    ''' are kept.
    ''' </summary>
    Private Sub tbrItalic_Click(sender As System.Object, e As System.EventArgs) Handles tbrItalic.Click
        Dim oldFont As Font
        Dim newStyle As FontStyle
        If Corpo.SelectionFont Is Nothing = False Then
            oldFont = Corpo.SelectionFont

            If Corpo.SelectionFont.Italic Then
                newStyle = FontStyle.Regular
            Else
                newStyle = FontStyle.Italic
            End If
            If Corpo.SelectionFont.Underline Then
                newStyle = newStyle Or FontStyle.Underline
            End If
            If Corpo.SelectionFont.Bold Then
                newStyle = newStyle Or FontStyle.Bold
            End If

            Corpo.SelectionFont = New Font(oldFont.FontFamily, oldFont.Size, newStyle)
        End If

        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Same pattern as tbrBold_Click: underline is flipped and the existing italic and bold flags
    ''' are kept.
    ''' </summary>
    Private Sub tbrUnderline_Click(sender As System.Object, e As System.EventArgs) Handles tbrUnderline.Click
        Dim oldFont As Font
        Dim newStyle As FontStyle
        If Corpo.SelectionFont Is Nothing = False Then
            oldFont = Corpo.SelectionFont

            If Corpo.SelectionFont.Underline Then
                newStyle = FontStyle.Regular
            Else
                newStyle = FontStyle.Underline
            End If
            If Corpo.SelectionFont.Italic Then
                newStyle = newStyle Or FontStyle.Italic
            End If
            If Corpo.SelectionFont.Bold Then
                newStyle = newStyle Or FontStyle.Bold
            End If

            Corpo.SelectionFont = New Font(oldFont.FontFamily, oldFont.Size, newStyle)
        End If

        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' The dialog opens on the selection's font when there is a single one. Only the OK result
    ''' applies the chosen font to the selection and shows its name on the toolbar.
    ''' </summary>
    Private Sub tbrFont_Click(sender As System.Object, e As System.EventArgs) Handles tbrFont.Click
        '--- impostazione font dialog box ---
        If Corpo.SelectionFont Is Nothing = False Then
            FontDialog1.Font = Corpo.SelectionFont
        Else
            FontDialog1.Font = Nothing
        End If
        FontDialog1.ShowApply = True

        '--- impostazione nuovo font selezionato ---
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Corpo.SelectionFont = FontDialog1.Font
            tbrFont.Text = FontDialog1.Font.Name
        End If

        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' The checked states are set directly and then refreshed from Corpo, so they stay consistent
    ''' with the actual selection alignment.
    ''' </summary>
    Private Sub tbrLeft_Click(sender As System.Object, e As System.EventArgs) Handles tbrLeft.Click
        Corpo.SelectionAlignment = HorizontalAlignment.Left
        tbrLeft.Checked = True
        tbrCenter.Checked = False
        tbrRight.Checked = False
        AggiornatbrOpzioniSelezionate()
    End Sub

    Private Sub tbrCenter_Click(sender As System.Object, e As System.EventArgs) Handles tbrCenter.Click
        Corpo.SelectionAlignment = HorizontalAlignment.Center
        tbrCenter.Checked = True
        tbrLeft.Checked = False
        tbrRight.Checked = False
        AggiornatbrOpzioniSelezionate()
    End Sub

    Private Sub tbrRight_Click(sender As System.Object, e As System.EventArgs) Handles tbrRight.Click
        Corpo.SelectionAlignment = HorizontalAlignment.Right
        tbrRight.Checked = True
        tbrLeft.Checked = False
        tbrCenter.Checked = False
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' The dialog opens on the control's ForeColor, not on the selection's colour. Only OK changes
    ''' SelectionColor.
    ''' </summary>
    Private Sub tbrColore_Click(sender As System.Object, e As System.EventArgs) Handles tbrColore.Click
        ColorDialog1.Color = Corpo.ForeColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Corpo.SelectionColor = ColorDialog1.Color
        End If
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Bullets and indents are switched together: on with 10 for both BulletIndent and
    ''' SelectionIndent, off with both reset to 0. This matches the reset done in
    ''' AggiornatbrOpzioniSelezionate for non-bulleted text.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles tbrElenchiPuntati.Click
        '--- toggle elenco puntato ---
        If Corpo.SelectionBullet Then
            Corpo.BulletIndent = 0
            Corpo.SelectionIndent = 0
            Corpo.SelectionBullet = False
            tbrElenchiPuntati.Checked = False
        Else
            Corpo.BulletIndent = 10
            Corpo.SelectionIndent = 10
            Corpo.SelectionBullet = True
            tbrElenchiPuntati.Checked = True
        End If
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Swallows an arrow key that would move the caret past the edge of the text. That is Up on the
    ''' first line, Down on the last line, Right at the end and Left at the start. Arrows with a
    ''' modifier do not equal the bare Keys value and pass through.
    ''' </summary>
    Private Sub Corpo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Corpo.KeyDown
        If (Corpo.GetLineFromCharIndex(Corpo.SelectionStart) = 0 And e.KeyData = Keys.Up) Or (Corpo.GetLineFromCharIndex(Corpo.SelectionStart) = Corpo.GetLineFromCharIndex(Corpo.TextLength) And e.KeyData = Keys.Down) _
    Or (Corpo.SelectionStart = Corpo.TextLength And e.KeyData = Keys.Right) Or (Corpo.SelectionStart = 0 And e.KeyData = Keys.Left) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Every caret move or selection change refreshes the toolbar states.
    ''' </summary>
    Private Sub Corpo_SelectionChanged(sender As Object, e As System.EventArgs) Handles Corpo.SelectionChanged
        AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Resets the toolbar to defaults: the control's base font name, left alignment, and no bold,
    ''' italic, underline or bullets. It does not read the current selection.
    ''' </summary>
    Sub PulisciSelezioniRichText()

        tbrFont.Text = Corpo.Font.Name

        tbrLeft.Checked = True
        tbrCenter.Checked = False
        tbrRight.Checked = False

        tbrBold.Checked = False
        tbrItalic.Checked = False
        tbrUnderline.Checked = False
        tbrElenchiPuntati.Checked = False


    End Sub

    ''' <summary>
    ''' Stores the string under the RTF data format and returns what the DataObject gives back for
    ''' that format. The loaded body therefore reaches Corpo.Rtf exactly as saved.
    ''' </summary>
    Private Function ConvertiTextToRTF(RTFtext As String) As String

        Dim dtData As DataObject = New DataObject()
        dtData.SetData(DataFormats.Rtf, RTFtext)
        Return dtData.GetData(DataFormats.Rtf)


    End Function

    ''' <summary>
    ''' Clearing Indice fires Indice_TextChanged, which switches the save button to "Crea" for a new
    ''' document.
    ''' </summary>
    Sub PulisciCampi()
        Indice.Text = ""

        Nome.Text = ""
        Corpo.Text = ""
    End Sub

    Private Sub Nuovo_Click(sender As System.Object, e As System.EventArgs) Handles Nuovo.Click
        PulisciCampi()

        Nome.Focus()
    End Sub

    ''' <summary>
    ''' Val of an empty or non-numeric Indice is 0, which counts as no document selected. The
    ''' confirmation defaults to No (DefaultButton2), so pressing Enter does not delete.
    ''' </summary>
    Private Sub Cancella_Click(sender As System.Object, e As System.EventArgs) Handles Cancella.Click
        Dim MyCmd As New MySqlCommand

        If Val(Indice.Text) = 0 Then
            MsgBox("Selezionare il documento da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare il documento visualizzato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub


        g_Comando = "DELETE from TabellaCondizioniAllegate where indice = " & Val(Indice.Text) & " "

        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB
        MyCmd.ExecuteNonQuery()
        MyCmd.Dispose()

        If g_DisabilitaLogOperazioni = False Then
            ' Nome.Text is read before PulisciCampi clears it, so the log line names the deleted
            ' document.
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione documento condizioni allegate (" & Nome.Text & ")", False)
        End If


        PulisciCampi()
        CaricaDocumenti()

    End Sub

    ''' <summary>
    ''' Rebuilds both combo lists in the same name order. Position n in Nome.Items then matches
    ''' position n in Indice.Items, which Nome_SelectedIndexChanged relies on. The typed text of
    ''' each box is saved and put back because Items.Clear may wipe it.
    ''' </summary>
    Sub CaricaDocumenti()
        Dim MyCmd As New MySqlCommand
        Dim MyRd As MySqlDataReader

        Dim TestoNome As String = Nome.Text
        Nome.Text = ""
        Nome.Items.Clear()
        Nome.Text = TestoNome

        Dim TestoIndice As String = Indice.Text
        Indice.Text = ""
        Indice.Items.Clear()
        Indice.Text = TestoIndice

        g_Comando = " select Indice, Nome from TabellaCondizioniAllegate where Indice > 0 ORDER by Nome "

        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB
        MyRd = MyCmd.ExecuteReader
        If (MyRd.HasRows) Then
            While (MyRd.Read())
                Indice.Items.Add(MyRd.Item("Indice"))
                Nome.Items.Add(MyRd.Item("Nome"))
            End While
        End If
        MyRd.Close()

    End Sub

    ''' <summary>
    ''' Loads the name and the stored RTF body of the document whose Indice is shown. If no row
    ''' matches, the fields keep their current contents.
    ''' </summary>
    Sub CaricaDatiDocumento()

        Dim MyCmd As New MySqlCommand

        g_Comando = "Select * from TabellaCondizioniAllegate where Indice = " & Val(Indice.Text) & " "

        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB

        Dim MyRd As MySqlDataReader = MyCmd.ExecuteReader

        If MyRd.HasRows Then
            MyRd.Read()
            Nome.Text = MyRd!Nome
            Corpo.Rtf = ConvertiTextToRTF(MyRd!Corpo)
        End If
        MyRd.Close()

    End Sub

    ''' <summary>
    ''' Validates that the name and the body are not blank, and that no other document already uses
    ''' the name. A document that already has an Indice then asks for confirmation. The existence
    ''' check decides between UPDATE and INSERT, and both send the name and the RTF body as
    ''' parameters.
    ''' </summary>
    Private Sub Registra_Click(sender As System.Object, e As System.EventArgs) Handles Registra.Click
        Dim MyCmd As New MySqlCommand
        Dim NuovoRecord As Boolean

        If Trim(Nome.Text) = "" Then
            MsgBox("Valorizzare il nome del documento da allegare!", MsgBoxStyle.Critical)
            Nome.Focus()
            Exit Sub
        End If
        If Trim(Corpo.Text) = "" Then
            MsgBox("Valorizzare il corpo del documento da allegare!", MsgBoxStyle.Critical)
            Corpo.Focus()
            Exit Sub
        End If

        If EsistenzaNome(Val(Indice.Text), Nome.Text) = True Then
            MsgBox("Attenzione, esiste già un documento con questo nome!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Val(Indice.Text) <> 0 Then
            If MsgBox("Attenzione salvare le modifiche apportate al documento selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        End If


        ' With Indice 0, the new-document case, this select finds no row and the INSERT branch is
        ' taken.
        g_Comando = "Select Indice from TabellaCondizioniAllegate where indice = " & Val(Indice.Text) & " "

        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB

        Dim MyRd As MySqlDataReader = MyCmd.ExecuteReader
        If MyRd.HasRows Then
            g_Comando = "UPDATE TabellaCondizioniAllegate SET "
            g_Comando = g_Comando + "Nome = @Nome, "
            g_Comando = g_Comando + "Corpo = @Corpo "
            g_Comando = g_Comando + "WHERE indice = " & Val(Indice.Text) & " "

            NuovoRecord = False
        Else
            g_Comando = "INSERT INTO TabellaCondizioniAllegate (Nome, Corpo) "
            g_Comando = g_Comando + "VALUES ("
            g_Comando = g_Comando + "@Nome, "
            g_Comando = g_Comando + "@Corpo "
            g_Comando = g_Comando + ") "

            NuovoRecord = True
        End If
        ' The reader is closed before the same command is reused for the write.
        MyRd.Close()

        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB
        ' Clears any earlier parameters before adding @Nome and @Corpo for the chosen statement.
        ' The body is Corpo.Rtf, so formatting is stored with the text.
        MyCmd.Parameters.Clear()
        MyCmd.Parameters.AddWithValue("@Nome", Trim(Nome.Text))
        MyCmd.Parameters.AddWithValue("@Corpo", Trim(Corpo.Rtf))
        MyCmd.ExecuteNonQuery()
        MyCmd.Dispose()


        ' After an insert, the highest Indice is taken as the new record's index and shown in
        ' Indice. This switches the button to "Salva", so the next click updates this record
        ' instead of inserting again.
        If NuovoRecord = True Then
            g_Comando = "Select Indice from TabellaCondizioniAllegate where indice > 0 order by indice desc"
            MyCmd.CommandText = g_Comando
            MyCmd.Connection = ConnessioneDB
            MyCmd.Parameters.Clear()

            MyRd = MyCmd.ExecuteReader
            If MyRd.HasRows Then
                MyRd.Read()
                Indice.Text = MyRd!Indice
            End If
            MyRd.Close()

        End If

        If g_DisabilitaLogOperazioni = False Then
            If NuovoRecord = True Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione condizioni allegate documenti (" & Nome.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica condizioni allegate documenti (" & Nome.Text & ")", False)
            End If
        End If

        ' The lists are reloaded so a new or renamed document appears, then F_MsgBox is shown
        ' modally as the save confirmation.
        CaricaDocumenti()
        F_MsgBox.ShowDialog()

    End Sub

    ''' <summary>
    ''' Returns True only when a row with this exact name has a different Indice than the given one.
    ''' Only the first matching row is checked. For example, saving record 5 under its own name
    ''' finds Indice 5 and returns False. A new document (Indice 0) using an existing name returns
    ''' True.
    ''' </summary>
    Function EsistenzaNome(IndiceTMP As Long, NomeTMP As String) As Boolean
        Dim MyCmd As New MySqlCommand
        EsistenzaNome = False

        g_Comando = "Select Indice, Nome from TabellaCondizioniAllegate where Nome = @Nome "
        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB
        MyCmd.Parameters.AddWithValue("@Nome", NomeTMP)
        Dim MyRd As MySqlDataReader = MyCmd.ExecuteReader
        If MyRd.HasRows Then
            MyRd.Read()
            If MyRd!Indice <> IndiceTMP Then
                EsistenzaNome = True
            End If
        End If
        MyRd.Close()
    End Function

    ''' <summary>
    ''' Uses the parallel lists: picking the third name copies Indice.Items(2). On Error Resume Next
    ''' skips a failing copy when nothing is selected, i.e. SelectedIndex is -1. An index of 0
    ''' clears the fields; any other value loads that document.
    ''' </summary>
    Private Sub Nome_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Nome.SelectedIndexChanged
        On Error Resume Next

        Indice.Text = Indice.Items(Nome.SelectedIndex)
        If Val(Indice.Text) = 0 Then
            PulisciCampi()
            Exit Sub
        End If
        CaricaDatiDocumento()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Indice decides the mode. 0 or blank shows "Crea" with the normal colours. Any other value
    ''' shows "Salva" and gives the button and the name box the ColoreInfo background, marking that
    ''' an existing document is being edited.
    ''' </summary>
    Private Sub Indice_TextChanged(sender As System.Object, e As System.EventArgs) Handles Indice.TextChanged
        On Error Resume Next

        If Val(Indice.Text) = 0 Then
            Registra.Text = "Crea"
            Registra.BackColor = Nuovo.BackColor
            Registra.UseVisualStyleBackColor = True
            Nome.BackColor = Color.White
        Else
            Registra.Text = "Salva"
            Registra.UseVisualStyleBackColor = True
            Registra.BackColor = ColoreInfo.BackColor
            Nome.BackColor = ColoreInfo.BackColor
        End If

        On Error GoTo 0

    End Sub

    Private Sub PanelCorpo_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelCorpo.Paint

    End Sub

    ''' <summary>
    ''' The print preview reads the report name and the document name from these globals, so both
    ''' are set before F_AnteprimaDiStampa is shown. The wait cursor is shown only while the preview
    ''' form opens.
    ''' </summary>
    Private Sub Stampa_Click(sender As Object, e As System.EventArgs) Handles Stampa.Click

        g_ReportStampa = "StampaCondizioniAllegate"
        g_NomeCondizioniDaAllegare = Trim(Nome.Text)

        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

    End Sub
End Class
