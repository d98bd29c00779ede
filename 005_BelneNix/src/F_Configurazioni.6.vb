' Manages the company logo on the configuration form, and masks the password fields. A logo is
' picked from disk and size-checked, then stored as Base64 in TabellaImmagini, loaded back into a
' picture box, deleted, or written out as a thumbnail. The LogoStandard check box decides which
' pair is used throughout: LogoAzienda with PercorsoImmagine, or LogoAziendaFull with
' PercorsoImmagineFull. A path text box doubles as a signal: a file path means "save this", empty
' means "nothing to do", and the marker "CancellaImmagine" means "delete at next save".
' CancellaImmagine_Click and SelezionaImmagine_Click therefore only stage changes, and
' SalvaImmagine acts on them later. Queries are built in the shared g_Comando and run on
' ConnessioneDB_FILE.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any value other than "Blocca" unlocks the form, so a misspelled argument re-enables
    ''' everything. Refresh runs before the cursor change so the disabled groups are repainted while
    ''' the wait cursor shows.
    ''' </summary>
    Public Sub BloccaSbloccaForm(ByVal CosaFare As String)

        If CosaFare = "Blocca" Then
            GroupBox2.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox6.Enabled = False
            GroupBox7.Enabled = False
            GroupBox10.Enabled = False
            GroupBox12.Enabled = False
            SalvaConfigurazione.Enabled = False
            Chiudi.Enabled = False
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
        Else
            GroupBox2.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox6.Enabled = True
            GroupBox7.Enabled = True
            GroupBox10.Enabled = True
            GroupBox12.Enabled = True
            SalvaConfigurazione.Enabled = True
            Chiudi.Enabled = True
            Me.Refresh()
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Nothing is deleted here: the marker written into PercorsoImmagine is what makes
    ''' SalvaImmagine remove the stored rows. Both display options are cleared because no logo will
    ''' remain to show.
    ''' </summary>
    Private Sub CancellaImmagine_Click(sender As System.Object, e As System.EventArgs) Handles CancellaImmagine.Click
        LogoAzienda.Image = Nothing
        PercorsoImmagine.Text = "CancellaImmagine"
        VisualizzaLogoInDocumenti.Checked = False
        VisualizzaLogoInStampa.Checked = False
        Modificato = True
    End Sub

    ''' <summary>
    ''' The pixel size check (over 4000 x 3000) runs before the file size check, so an oversized
    ''' picture is rejected by resolution first.
    ''' </summary>
    Private Sub SelezionaImmagine_Click(sender As System.Object, e As System.EventArgs) Handles SelezionaImmagine.Click

        OpenFileDialog1.Filter = "File immagine|*.bmp;*.jpg;*.png|Tutti i file|*.*"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Seleziona immagine per Logo Azienda..."
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim img As Drawing.Image
            img = Drawing.Image.FromFile(OpenFileDialog1.FileName)
            If img.Width > 4000 Or img.Height > 3000 Then
                MsgBox("Risoluzione immagine troppo grande!", vbCritical)
            Else
                Dim l_FileImmagine As New FileInfo(OpenFileDialog1.FileName)
                ' 1048576 is 1024 x 1024, so a file of 6,291,456 bytes gives 6.0 and is rejected
                ' by the 5 MB limit.
                Dim l_Mb As Double = l_FileImmagine.Length / 1048576.0
                If l_Mb > 5 Then
                    MsgBox("File immagine troppo grande!", vbCritical)
                    Exit Sub
                End If

                ' The path kept in PercorsoImmagine is what SalvaImmagine later encodes. Checking
                ' LogoStandard makes the save use this standard pair.
                LogoAzienda.ImageLocation = OpenFileDialog1.FileName
                PercorsoImmagine.Text = OpenFileDialog1.FileName
                LogoStandard.Checked = True
                Modificato = True
                ' If neither display option is on, showing the logo in documents is turned on so
                ' the new logo is used somewhere.
                If VisualizzaLogoInDocumenti.Checked = False And VisualizzaLogoInStampa.Checked = False Then
                    VisualizzaLogoInDocumenti.Checked = True
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' A value containing a comma keeps at most two decimals; otherwise ".00" forces exactly two.
    ''' The separator in the output follows the current culture. With "###" the integer part can
    ''' come out empty, e.g. 0.5 gives ",5" or ".5".
    ''' </summary>
    Private Function checkIfValueIsDecimal(value As String) As String
        'Check if value has decimals
        Dim output As String
        If value.Contains(",") Then
            output = CDbl(value).ToString("###.##")
        Else
            output = CDbl(value).ToString("###.00")
        End If

        Return output

    End Function

    ''' <summary>
    ''' Picks a unit from the byte count, divides by it and formats the result through
    ''' checkIfValueIsDecimal. If the formatted number reaches 1000, the result becomes "1,00" of
    ''' the next unit. For example, 2048 falls in the KB range, 2048 / 1024 = 2 gives "2,00 KB",
    ''' while 1,048,000 / 1024 = 1023.44 gives "1,00 MB".
    ''' </summary>
    Private Function roundObjectSize(ObjectSize As String) As String

        Dim ONE As Integer = 1
        Dim KB As Integer = 1024
        Dim MB As Integer = 1048576
        Dim GB As Integer = 1073741824
        Dim TB As Long = 1099511627776
        Dim PB As Long = 1125899906842624
        Dim ausDec As Boolean

        ' CLng raises an exception for non-numeric text. Negative values and values of 1 PB or
        ' more match no Case and come back unchanged.
        Select Case CLng(ObjectSize)
            Case 0 To (KB - 1)
                ' In the byte range the divisor is 1, so only 1000 to 1023 bytes reach the "1,00
                ' KB" branch.
                ausDec = Not CDbl(checkIfValueIsDecimal(CStr(CDec(ObjectSize) / ONE))) >= 1000
                If ausDec = True Then
                    ObjectSize = CInt(ObjectSize) / 1 & " Bytes"
                Else
                    ObjectSize = "1,00 KB"
                End If
            Case KB To (MB - 1)
                ausDec = Not CDbl(checkIfValueIsDecimal(CStr(CDec(ObjectSize) / KB))) >= 1000
                If ausDec = True Then
                    ObjectSize = checkIfValueIsDecimal(CStr(CDec(ObjectSize) / KB)) & " KB"
                Else
                    ObjectSize = "1,00 MB"
                End If
            Case MB To (GB - 1)
                ausDec = Not CDbl(checkIfValueIsDecimal(CStr(CDec(ObjectSize) / MB))) >= 1000
                If ausDec = True Then
                    ObjectSize = checkIfValueIsDecimal(CStr(CDec(ObjectSize) / MB)) & " MB"
                Else
                    ObjectSize = "1,00 GB"
                End If
            Case GB To (TB - 1)
                ausDec = Not CDbl(checkIfValueIsDecimal(CStr(CDec(ObjectSize) / GB))) >= 1000
                If ausDec = True Then
                    ObjectSize = checkIfValueIsDecimal(CStr(CDec(ObjectSize) / GB)) & " GB"
                Else
                    ObjectSize = "1,00 TB"
                End If
            Case TB To (PB - 1)
                ausDec = Not CDbl(checkIfValueIsDecimal(CStr(CDec(ObjectSize) / TB))) >= 1000
                If ausDec = True Then
                    ObjectSize = checkIfValueIsDecimal(CStr(CDec(ObjectSize) / TB)) & " TB"
                Else
                    ObjectSize = "1,00 PB"
                End If
        End Select
        Return ObjectSize

    End Function

    ''' <summary>
    ''' While focused, the password is shown in clear; setting PasswordChar to an empty value leaves
    ''' the null character, which disables masking.
    ''' </summary>
    Private Sub PasswordProgramma_GotFocus(sender As System.Object, e As System.EventArgs) Handles PasswordProgramma.GotFocus
        PasswordProgramma.PasswordChar = ""
    End Sub

    ''' <summary>
    ''' Any key for which CarattereNonAmmessoDaWindows returns True is discarded by marking the
    ''' event handled. The other three password boxes use the same filter.
    ''' </summary>
    Private Sub PasswordProgramma_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PasswordProgramma.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If CarattereNonAmmessoDaWindows(Tasto) = True Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' On leaving, leading and trailing spaces are trimmed and masking is restored. The
    ''' confirmation and user password boxes below repeat this focus, key and trim pattern.
    ''' </summary>
    Private Sub Password_LostFocus(sender As System.Object, e As System.EventArgs) Handles PasswordProgramma.LostFocus
        PasswordProgramma.Text = Trim(PasswordProgramma.Text)
        PasswordProgramma.PasswordChar = "*"
    End Sub

    Private Sub ConfermaPasswordProgramma_GotFocus(sender As System.Object, e As System.EventArgs) Handles ConfermaPasswordProgramma.GotFocus
        ConfermaPasswordProgramma.PasswordChar = ""
    End Sub

    Private Sub ConfermaPasswordProgramma_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ConfermaPasswordProgramma.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If CarattereNonAmmessoDaWindows(Tasto) = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub ConfermaPasswordProgramma_LostFocus(sender As System.Object, e As System.EventArgs) Handles ConfermaPasswordProgramma.LostFocus
        ConfermaPasswordProgramma.Text = Trim(ConfermaPasswordProgramma.Text)
        ConfermaPasswordProgramma.PasswordChar = "*"
    End Sub

    Private Sub PasswordUtente_GotFocus(sender As System.Object, e As System.EventArgs) Handles PasswordUtente.GotFocus
        PasswordUtente.PasswordChar = ""
    End Sub

    Private Sub PasswordUtente_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles PasswordUtente.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If CarattereNonAmmessoDaWindows(Tasto) = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub PasswordUtente_LostFocus(sender As System.Object, e As System.EventArgs) Handles PasswordUtente.LostFocus
        PasswordUtente.Text = Trim(PasswordUtente.Text)
        PasswordUtente.PasswordChar = "*"
    End Sub

    Private Sub ConfermaPasswordUtente_GotFocus(sender As System.Object, e As System.EventArgs) Handles ConfermaPasswordUtente.GotFocus
        ConfermaPasswordUtente.PasswordChar = ""
    End Sub

    Private Sub ConfermaPasswordUtente_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ConfermaPasswordUtente.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If CarattereNonAmmessoDaWindows(Tasto) = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub ConfermaPasswordUtente_LostFocus(sender As System.Object, e As System.EventArgs) Handles ConfermaPasswordUtente.LostFocus
        ConfermaPasswordUtente.Text = Trim(ConfermaPasswordUtente.Text)
        ConfermaPasswordUtente.PasswordChar = "*"
    End Sub

    ''' <summary>
    ''' The marker and empty-path checks run first. A pending deletion removes the rows and clears
    ''' the path, and the empty path then ends the method, so nothing is written.
    ''' </summary>
    Public Sub SalvaImmagine()

        Dim wMyCmd As New MySqlCommand
        Dim wImgPath As String
        Dim wMyDR As MySqlDataReader

        If LogoStandard.Checked = True Then
            If PercorsoImmagine.Text = "CancellaImmagine" Then
                CancellaImmagineDB()
                PercorsoImmagine.Text = ""
            End If
            If PercorsoImmagine.Text = "" Then
                Exit Sub
            End If
        Else
            If PercorsoImmagineFull.Text = "CancellaImmagine" Then
                CancellaImmagineDB()
                PercorsoImmagineFull.Text = ""
            End If
            If PercorsoImmagineFull.Text = "" Then
                Exit Sub
            End If
        End If

        'Salva immagine Logo Azienda:
        If LogoStandard.Checked = True Then
            wImgPath = PercorsoImmagine.Text
        Else
            wImgPath = PercorsoImmagineFull.Text
        End If
        ' Existence is tested on Tipo alone, but the UPDATE also requires IndiceAssociato = 0.
        ' Either way exactly one statement is prepared, reusing the same command object and its
        ' @ImmagineBase64 parameter.
        g_Comando = "Select Indice from TabellaImmagini where Tipo = 'LogoAzienda'"
        wMyCmd.CommandText = g_Comando
        wMyCmd.Connection = ConnessioneDB_FILE
        wMyDR = wMyCmd.ExecuteReader
        If wMyDR.HasRows Then
            wMyDR.Read()
            g_Comando = "UPDATE TabellaImmagini SET "
            g_Comando = g_Comando & "Tipo = 'LogoAzienda', "
            g_Comando = g_Comando & "IndiceAssociato = 0, "
            g_Comando = g_Comando & "ImmagineBase64 = @ImmagineBase64 "
            ' The Base64 text from ConvertiFileInBase64 is bound as a parameter instead of being
            ' concatenated into the SQL.
            wMyCmd.Parameters.AddWithValue("@ImmagineBase64", ConvertiFileInBase64(wImgPath))
            g_Comando = g_Comando & "WHERE Tipo = 'LogoAzienda' and IndiceAssociato = 0 "
        Else
            g_Comando = "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'LogoAzienda', "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "@ImmagineBase64 "
            wMyCmd.Parameters.AddWithValue("@ImmagineBase64", ConvertiFileInBase64(wImgPath))
            g_Comando = g_Comando & ")"
        End If
        ' The reader must be closed before ExecuteNonQuery, because a MySqlConnection cannot run
        ' another command while a reader is open on it.
        wMyDR.Close()

        wMyCmd.CommandText = g_Comando
        wMyCmd.Connection = ConnessioneDB_FILE
        wMyCmd.ExecuteNonQuery()
        wMyCmd.Dispose()

    End Sub

    ''' <summary>
    ''' Reads the single LogoAzienda row with IndiceAssociato = 0, decodes its Base64 text into
    ''' bytes and builds a Bitmap from them. The bitmap goes, stretched, into whichever picture box
    ''' LogoStandard selects. An empty stored string leaves both boxes untouched.
    ''' </summary>
    Public Sub CaricaImmagine()

        Dim wMyCmd As New MySqlCommand
        Dim wMyDR As MySqlDataReader

        g_Comando = "Select * FROM TabellaImmagini Where Tipo = 'LogoAzienda' and IndiceAssociato = 0 "
        wMyCmd.CommandText = g_Comando
        wMyCmd.Connection = ConnessioneDB_FILE
        wMyDR = wMyCmd.ExecuteReader
        If wMyDR.HasRows = True Then
            wMyDR.Read()
            If wMyDR.Item("ImmagineBase64") <> "" Then
                Dim Bytes() As Byte = ConvertiBase64InByte(wMyDR.Item("ImmagineBase64"))
                Dim ms = New MemoryStream(Bytes)
                ms.Write(Bytes, 0, Bytes.Length)
                Dim bmp As Bitmap = New Bitmap(ms)
                If LogoStandard.Checked = True Then
                    LogoAzienda.Image = CType(bmp, System.Drawing.Image)
                    LogoAzienda.SizeMode = PictureBoxSizeMode.StretchImage
                Else
                    LogoAziendaFull.Image = CType(bmp, System.Drawing.Image)
                    LogoAziendaFull.SizeMode = PictureBoxSizeMode.StretchImage
                End If
                ms.Close()
            End If

        End If
        wMyDR.Close()

    End Sub

    ''' <summary>
    ''' Removes every LogoAzienda row, whatever its IndiceAssociato, so any duplicates also go.
    ''' </summary>
    Public Sub CancellaImmagineDB()

        Dim wMyCmd As New MySqlCommand

        g_Comando = "DELETE FROM TabellaImmagini Where Tipo = 'LogoAzienda'"
        wMyCmd.CommandText = g_Comando
        wMyCmd.Connection = ConnessioneDB_FILE
        wMyCmd.ExecuteNonQuery()
        wMyCmd.Dispose()

    End Sub

    ''' <summary>
    ''' Writes a 1024 x 768 copy of the active logo as immagineTMP.bmp in g_CartellaCondivisa.
    ''' GetThumbnailImage scales to exactly that size, so the aspect ratio is not kept.
    ''' </summary>
    Public Sub RidimensionaImmagine()
        ' With Resume Next, a missing image or a failed save leaves no file and raises no error to
        ' the caller.
        On Error Resume Next
        Dim bm As Image
        Dim size1 As Integer = 1024
        Dim size2 As Integer = 768
        ' The abort callback is required by the signature but is not used, so Nothing is passed.
        Dim cbk As Image.GetThumbnailImageAbort = Nothing
        If LogoStandard.Checked = True Then
            bm = LogoAzienda.Image.GetThumbnailImage(size1, size2, cbk, IntPtr.Zero)
        Else
            bm = LogoAziendaFull.Image.GetThumbnailImage(size1, size2, cbk, IntPtr.Zero)
        End If
        bm.Save(g_CartellaCondivisa & "\immagineTMP.bmp", Drawing.Imaging.ImageFormat.Bmp)
        On Error GoTo 0

    End Sub

End Class
