' Manages three things on this form: filling in the city fields when the Comune box loses focus,
' the picture attached to the record, and renaming the nine custom field labels. A chosen picture
' goes to the Immagine box and its path into PercorsoImmagine. SalvaImmagine later reads that
' path, Base64-encodes the file and writes it to TabellaImmagini under the record's Indice and
' type 'ImmagineAnagrafica'; CaricaImmagine decodes the stored text back into a bitmap.
' PercorsoImmagine also acts as a flag: the literal "CancellaImmagine" marks a removal that
' happens only on save. Each label click uses F_Password as a text prompt, reads the answer from
' g_PasswordValore, and SalvaNomeCampo stores all nine labels together.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the found Cap, Comune and Provincia into the fields only while ComuneTrovato is
    ''' visible and both Cap and Provincia are still empty, so values the user typed are not
    ''' overwritten.
    ''' </summary>
    Private Sub Comune_LostFocus(sender As Object, e As System.EventArgs) Handles Comune.LostFocus
        If ComuneTrovato.Visible = True And Cap.Text = "" And Provincia.Text = "" Then
            ' If the address equals its own upper-case form, the copied values are upper-cased
            ' too, so the record keeps one letter case. For example, "VIA ROMA 1" gives upper-case
            ' values and "Via Roma 1" copies them as shown. An empty address also equals its upper
            ' case, so it takes the upper-case branch.
            If Indirizzo.Text = UCase(Indirizzo.Text) Then
                Cap.Text = UCase(CapTrovato.Text)
                Comune.Text = UCase(ComuneTrovato.Text)
                Provincia.Text = UCase(ProvinciaTrovata.Text)
            Else
                Cap.Text = CapTrovato.Text
                Comune.Text = ComuneTrovato.Text
                Provincia.Text = ProvinciaTrovata.Text
            End If
            ' Runs only after a copy, so the lookup is closed once its values have been taken.
            ChiudiCampiRiceraComuni()
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' Procedura di selezione immagine da file 
    '-------------------------------------------------------------------------------
    Private Sub SelezionaImmagine_Click(sender As Object, e As System.EventArgs) Handles SelezionaImmagine.Click
        ' The first filter entry lists bmp, jpg and png; the second allows any file, and that
        ' file's path then reaches the picture box and the later Base64 save.
        OpenFileDialog1.Filter = ("File immagine|*.bmp;*.jpg;*.png|Tutti i file|*.*")
        ' Clearing FileName keeps the dialog from preselecting the previous choice.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Seleziona immagine / foto da associare all'anagrafica selezionata..."
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' ImageLocation loads the picture from disk for display. The path is also kept in
            ' PercorsoImmagine because SalvaImmagine reads the file from that text, not from the
            ' picture box.
            Immagine.ImageLocation = OpenFileDialog1.FileName
            PercorsoImmagine.Text = OpenFileDialog1.FileName
            ImmagineAnagrafica.Checked = True
            ' Only marks the form as changed; nothing is written to the database until
            ' SalvaImmagine runs.
            Modificato = True
        End If
    End Sub


    '-------------------------------------------------------------------------------
    ' Procedura di cancellazione immagine da file 
    '-------------------------------------------------------------------------------
    Private Sub CancImmagine_Click(sender As Object, e As System.EventArgs) Handles CancImmagine.Click
        Immagine.Image = ImmagineNoImage.Image
        ' This is a marker, not a path. SalvaImmagine looks for it and deletes the stored row, so
        ' the removal is deferred until save.
        PercorsoImmagine.Text = "CancellaImmagine"
        ImmagineAnagrafica.Checked = False
        Modificato = True
    End Sub


    '-------------------------------------------------------------------------------
    ' Procedura di cancellazione immagine associata all'anagrafica
    '-------------------------------------------------------------------------------
    Public Sub CancellaImmagine(IndiceDaCancellare As Long)
        Dim SqlCancImmagini As New MySqlCommand
        ' Deletes every 'ImmagineAnagrafica' row for the given index, whose numeric value is
        ' concatenated into the SQL. When no row matches, nothing is deleted and no error is
        ' raised.
        g_Comando = "DELETE from TabellaImmagini where IndiceAssociato = " & IndiceDaCancellare & " and Tipo = 'ImmagineAnagrafica' "
        SqlCancImmagini.CommandText = g_Comando
        SqlCancImmagini.Connection = ConnessioneDB_FILE
        SqlCancImmagini.ExecuteNonQuery()
        SqlCancImmagini.Dispose()
        Exit Sub
    End Sub


    '-------------------------------------------------------------------------------
    ' Procedura di salvataggio immagine dell'anagrafica
    '-------------------------------------------------------------------------------
    Public Sub SalvaImmagine()
        Dim MyData As MySqlDataReader
        Dim SqlSalvaImmagine As New MySqlCommand
        ' A pending removal deletes the stored row, clears the marker and shows the placeholder.
        ' The now-empty path then makes the next check exit, so nothing is inserted afterwards.
        If PercorsoImmagine.Text = "CancellaImmagine" Then
            ' Indice.Text is converted implicitly to Long here, so empty or non-numeric text
            ' raises a conversion error, unlike the Val calls below.
            CancellaImmagine(Indice.Text)
            PercorsoImmagine.Text = ""
            Immagine.Image = ImmagineNoImage.Image
        End If
        ' An empty path means no picture was chosen, so there is nothing to save.
        If PercorsoImmagine.Text = "" Then Exit Sub
        ' A prescindere, se esiste gia, la cancello e la reinserisco..
        CancellaImmagine(Indice.Text)
        ' Val reads leading digits: "42" gives 42 and "abc" gives 0, so the SQL always receives a
        ' number.
        g_Comando = "Select Indice from TabellaImmagini where Tipo = 'ImmagineAnagrafica' and IndiceAssociato = " & Val(Indice.Text) & " "
        SqlSalvaImmagine.CommandText = g_Comando
        SqlSalvaImmagine.Connection = ConnessioneDB_FILE
        MyData = SqlSalvaImmagine.ExecuteReader
        ' If a row is found it is updated in place; otherwise a new row is inserted. Either way
        ' the file's Base64 text sits inside single quotes. The Base64 alphabet has no quote
        ' character, so the literal stays intact.
        If MyData.HasRows Then
            MyData.Read()
            g_Comando = "UPDATE TabellaImmagini SET "
            g_Comando = g_Comando & "Tipo = 'ImmagineAnagrafica', "
            g_Comando = g_Comando & "IndiceAssociato = " & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "ImmagineBase64 = '" & ConvertiFileInBase64(PercorsoImmagine.Text) & "' "
            g_Comando = g_Comando & "WHERE Tipo = 'ImmagineAnagrafica' and IndiceAssociato = " & Val(Indice.Text) & " "
        Else
            g_Comando = "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'ImmagineAnagrafica', "
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiFileInBase64(PercorsoImmagine.Text) & "' "
            g_Comando = g_Comando & ")"
        End If
        ' The reader must be closed before another statement runs on the connection it uses.
        MyData.Close()
        SqlSalvaImmagine.CommandText = g_Comando
        SqlSalvaImmagine.Connection = ConnessioneDB
        SqlSalvaImmagine.ExecuteNonQuery()
        SqlSalvaImmagine.Dispose()
    End Sub

    '-------------------------------------------------------------------------------
    ' Procedura di caricamento immagine 
    '-------------------------------------------------------------------------------
    Public Sub CaricaImmagine()
        Dim SqlCaricaImmagine As New MySqlCommand
        Dim MyData As MySqlDataReader
        ' Only the first matching row and only its ImmagineBase64 column are used.
        g_Comando = "Select * FROM TabellaImmagini Where Tipo = 'ImmagineAnagrafica' and IndiceAssociato = " & Val(Indice.Text) & ""
        SqlCaricaImmagine.CommandText = g_Comando
        SqlCaricaImmagine.Connection = ConnessioneDB_FILE
        MyData = SqlCaricaImmagine.ExecuteReader
        ' When no row exists, the picture box and checkbox keep whatever they showed before.
        If MyData.HasRows Then
            MyData.Read()
            ' Empty stored text counts as no picture: the placeholder is shown and
            ' ImmagineAnagrafica is cleared.
            If MyData.Item("ImmagineBase64") <> "" Then
                ' Decodes the Base64 text into bytes and wraps them in a stream so Bitmap can read
                ' them.
                Dim data As Byte() = ConvertiBase64InByte(MyData.Item("ImmagineBase64"))
                Dim mstream As New System.IO.MemoryStream(data)
                mstream.Write(data, 0, data.Length)
                Dim bm As New System.Drawing.Bitmap(mstream)
                Immagine.Image = bm
                ' StretchImage scales the picture to the box size without keeping its aspect
                ' ratio.
                Immagine.SizeMode = PictureBoxSizeMode.StretchImage
                mstream.Close()
                ImmagineAnagrafica.Checked = True
            Else
                Immagine.Image = ImmagineNoImage.Image
                ImmagineAnagrafica.Checked = False
            End If
        End If
        MyData.Close()
    End Sub

    ''' <summary>
    ''' Renames the label of custom field 1. F_Password serves as a plain text prompt with masking
    ''' turned off, and its answer comes back through g_PasswordValore.
    ''' </summary>
    Private Sub LabelCampo1_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo1.Click
        ' Any error skips to the next statement, so a failed check or save still reaches the
        ' reload at the end.
        On Error Resume Next
        F_Password.Titolo.Text = "Nome campo 1:"
        ' Removes the trailing colon: "Note:" has length 5, so Mid(…, 1, 4) gives "Note". An empty
        ' label gives a length of -1, which makes Mid raise an error that is then skipped.
        F_Password.ValoreProposto.Text = Mid(LabelCampo1.Text, 1, Len(LabelCampo1.Text) - 1)
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        ' A blank or whitespace-only answer leaves the label unchanged.
        If Trim(g_PasswordValore) <> "" Then
            ' The new name is applied only when ControllaNomeCampi accepts it for "LabelCampo1".
            If ControllaNomeCampi(g_PasswordValore, "LabelCampo1") Then
                ' Adds back the colon removed before the prompt, so labels keep the "Name:" form.
                LabelCampo1.Text = g_PasswordValore & ":"
                ' The save writes all nine label texts, so the changed label is stored together
                ' with the others.
                SalvaNomeCampo()
            End If
        End If
        ' Runs whether or not a name was accepted.
        CaricaNomiCampi()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same prompt, check, save and reload sequence as field 1, with "LabelCampo2" passed to
    ''' ControllaNomeCampi.
    ''' </summary>
    Private Sub LabelCampo2_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo2.Click
        On Error Resume Next
        F_Password.Titolo.Text = "Nome campo 2:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo2.Text, 1, Len(LabelCampo2.Text) - 1)
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If Trim(g_PasswordValore) <> "" Then
            If ControllaNomeCampi(g_PasswordValore, "LabelCampo2") Then
                LabelCampo2.Text = g_PasswordValore & ":"
                SalvaNomeCampo()
            End If
        End If
        CaricaNomiCampi()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same sequence for field 3; only the title and control name differ.
    ''' </summary>
    Private Sub LabelCampo3_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo3.Click
        On Error Resume Next
        F_Password.Titolo.Text = "Nome campo 3:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo3.Text, 1, Len(LabelCampo3.Text) - 1)
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If Trim(g_PasswordValore) <> "" Then
            If ControllaNomeCampi(g_PasswordValore, "LabelCampo3") Then
                LabelCampo3.Text = g_PasswordValore & ":"
                SalvaNomeCampo()
            End If
        End If
        CaricaNomiCampi()
        On Error GoTo 0
    End Sub

    Private Sub LabelCampo4_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo4.Click
        On Error Resume Next
        F_Password.Titolo.Text = "Nome campo 4:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo4.Text, 1, Len(LabelCampo4.Text) - 1)
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If Trim(g_PasswordValore) <> "" Then
            If ControllaNomeCampi(g_PasswordValore, "LabelCampo4") Then
                LabelCampo4.Text = g_PasswordValore & ":"
                SalvaNomeCampo()
            End If
        End If
        CaricaNomiCampi()
        On Error GoTo 0
    End Sub

    Private Sub LabelCampo5_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo5.Click
        On Error Resume Next
        F_Password.Titolo.Text = "Nome campo 5:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo5.Text, 1, Len(LabelCampo5.Text) - 1)
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If Trim(g_PasswordValore) <> "" Then
            If ControllaNomeCampi(g_PasswordValore, "LabelCampo5") Then
                LabelCampo5.Text = g_PasswordValore & ":"
                SalvaNomeCampo()
            End If
        End If
        CaricaNomiCampi()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same sequence for field 6.
    ''' </summary>
    Private Sub LabelCampo6_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo6.Click
        On Error Resume Next
        F_Password.Titolo.Text = "Nome campo 6:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo6.Text, 1, Len(LabelCampo6.Text) - 1)
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If Trim(g_PasswordValore) <> "" Then
            If ControllaNomeCampi(g_PasswordValore, "LabelCampo6") Then
                LabelCampo6.Text = g_PasswordValore & ":"
                SalvaNomeCampo()
            End If
        End If
        CaricaNomiCampi()
        On Error GoTo 0
    End Sub

    Private Sub LabelCampo7_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo7.Click
        On Error Resume Next
        F_Password.Titolo.Text = "Nome campo 7:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo7.Text, 1, Len(LabelCampo7.Text) - 1)
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If Trim(g_PasswordValore) <> "" Then
            If ControllaNomeCampi(g_PasswordValore, "LabelCampo7") Then
                LabelCampo7.Text = g_PasswordValore & ":"
                SalvaNomeCampo()
            End If
        End If
        CaricaNomiCampi()
        On Error GoTo 0
    End Sub

    Private Sub LabelCampo8_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo8.Click
        On Error Resume Next
        F_Password.Titolo.Text = "Nome campo 8:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo8.Text, 1, Len(LabelCampo8.Text) - 1)
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If Trim(g_PasswordValore) <> "" Then
            If ControllaNomeCampi(g_PasswordValore, "LabelCampo8") Then
                LabelCampo8.Text = g_PasswordValore & ":"
                SalvaNomeCampo()
            End If
        End If
        CaricaNomiCampi()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same sequence for field 9, the last label that SalvaNomeCampo stores.
    ''' </summary>
    Private Sub LabelCampo9_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo9.Click
        On Error Resume Next
        F_Password.Titolo.Text = "Nome campo 9:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo9.Text, 1, Len(LabelCampo9.Text) - 1)
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()
        If Trim(g_PasswordValore) <> "" Then
            If ControllaNomeCampi(g_PasswordValore, "LabelCampo9") Then
                LabelCampo9.Text = g_PasswordValore & ":"
                SalvaNomeCampo()
            End If
        End If
        CaricaNomiCampi()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Decides between UPDATE and INSERT by checking whether any configuration row exists, then
    ''' binds all nine label texts, trailing colons included, as parameters.
    ''' </summary>
    Public Sub SalvaNomeCampo()
        Dim SqlNomeCampo As New MySqlCommand
        Dim MyData As MySqlDataReader

        ' Any row with a positive Indice counts as an existing configuration.
        g_Comando = "Select Indice from TabellaConfigurazioni where indice > 0 "
        SqlNomeCampo.CommandText = g_Comando
        SqlNomeCampo.Connection = ConnessioneDB
        MyData = SqlNomeCampo.ExecuteReader
        If MyData.HasRows Then
            ' There is no WHERE clause, so every row in TabellaConfigurazioni receives the same
            ' nine names.
            g_Comando = "UPDATE TabellaConfigurazioni SET "

            g_Comando = g_Comando & "NomeCampo1 = @NomeCampo1, "
            g_Comando = g_Comando & "NomeCampo2 = @NomeCampo2, "
            g_Comando = g_Comando & "NomeCampo3 = @NomeCampo3, "
            g_Comando = g_Comando & "NomeCampo4 = @NomeCampo4, "
            g_Comando = g_Comando & "NomeCampo5 = @NomeCampo5, "
            g_Comando = g_Comando & "NomeCampo6 = @NomeCampo6, "
            g_Comando = g_Comando & "NomeCampo7 = @NomeCampo7, "
            g_Comando = g_Comando & "NomeCampo8 = @NomeCampo8, "
            g_Comando = g_Comando & "NomeCampo9 = @NomeCampo9"

        Else

            g_Comando = "INSERT INTO TabellaConfigurazioni (NomeCampo1, NomeCampo2, NomeCampo3, NomeCampo4, NomeCampo5, NomeCampo6, NomeCampo7, NomeCampo8, NomeCampo9)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@NomeCampo1, "
            g_Comando = g_Comando & "@NomeCampo2, "
            g_Comando = g_Comando & "@NomeCampo3, "
            g_Comando = g_Comando & "@NomeCampo4, "
            g_Comando = g_Comando & "@NomeCampo5, "
            g_Comando = g_Comando & "@NomeCampo6, "
            g_Comando = g_Comando & "@NomeCampo7, "
            g_Comando = g_Comando & "@NomeCampo8, "
            g_Comando = g_Comando & "@NomeCampo9 "
            g_Comando = g_Comando & ")"

        End If

        ' The reader is closed before the same command and connection run the write.
        MyData.Close()
        SqlNomeCampo.CommandText = g_Comando
        SqlNomeCampo.Connection = ConnessioneDB
        ' Parameters are bound by name, so one set serves both the UPDATE and the INSERT text.
        ' AddWithValue takes its type from the string values, for example "Note:".
        SqlNomeCampo.Parameters.AddWithValue("@NomeCampo1", LabelCampo1.Text)
        SqlNomeCampo.Parameters.AddWithValue("@NomeCampo2", LabelCampo2.Text)
        SqlNomeCampo.Parameters.AddWithValue("@NomeCampo3", LabelCampo3.Text)
        SqlNomeCampo.Parameters.AddWithValue("@NomeCampo4", LabelCampo4.Text)
        SqlNomeCampo.Parameters.AddWithValue("@NomeCampo5", LabelCampo5.Text)
        SqlNomeCampo.Parameters.AddWithValue("@NomeCampo6", LabelCampo6.Text)
        SqlNomeCampo.Parameters.AddWithValue("@NomeCampo7", LabelCampo7.Text)
        SqlNomeCampo.Parameters.AddWithValue("@NomeCampo8", LabelCampo8.Text)
        SqlNomeCampo.Parameters.AddWithValue("@NomeCampo9", LabelCampo9.Text)
        SqlNomeCampo.ExecuteNonQuery()
        SqlNomeCampo.Dispose()
    End Sub

End Class
