' Handles the settings form's edits to print layout, document footer images and default price
' choice, and stores those images in the database. Most handlers set the form's Modificato flag,
' and those that change appearance also call CaricaEsempiFont to redraw the font preview. A footer
' image is picked from disk and checked for size, then its path waits in a text box until the
' Salva method encodes the file as base64 and writes it to TabellaImmagini; the text
' "CancellaImmagine" in that box marks a pending deletion instead. The Carica methods read the
' stored base64 back into the picture boxes. Every query is built in the shared g_Comando string
' and runs on ConnessioneDB_FILE, so each method assigns g_Comando just before copying it into its
' command.
Imports MySql.Data.MySqlClient

Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The font handlers all follow one pattern: redraw the sample text through CaricaEsempiFont so
    ''' the preview matches the new choice, then set Modificato to record an unsaved change.
    ''' </summary>
    Private Sub DimensioneCarattereRagioneSocialeInStampa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensioneCarattereRagioneSocialeInStampa.SelectedIndexChanged
        CaricaEsempiFont()
        Modificato = True
    End Sub

    ''' <summary>
    ''' Bold and italic are handled on MouseUp, not on a change event, so when code sets these
    ''' boxes, for example while loading settings, neither the preview refresh nor the Modificato
    ''' flag is triggered.
    ''' </summary>
    Private Sub RagioneSocialeGrassetto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RagioneSocialeGrassetto.MouseUp
        CaricaEsempiFont()
        Modificato = True
    End Sub

    Private Sub RagioneSocialeInCorsivo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RagioneSocialeInCorsivo.MouseUp
        CaricaEsempiFont()
        Modificato = True
    End Sub

    Private Sub FontRighe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontRighe.SelectedIndexChanged
        CaricaEsempiFont()
        Modificato = True
    End Sub

    Private Sub DimensioneCarattereRigheInStampa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DimensioneCarattereRigheInStampa.SelectedIndexChanged
        CaricaEsempiFont()
        Modificato = True
    End Sub

    Private Sub RigheGrassetto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RigheGrassetto.MouseUp
        CaricaEsempiFont()
        Modificato = True
    End Sub

    Private Sub RigheInCorsivo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RigheInCorsivo.MouseUp
        CaricaEsempiFont()
        Modificato = True
    End Sub

    Private Sub ColoreRagioneSociale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColoreRagioneSociale.Click
        ' The dialog starts from the colour swatch's current BackColor, so cancelling leaves the
        ' colour unchanged and does not set Modificato.
        Dim v_Colore As New ColorDialog
        v_Colore.Color = ColoreRagioneSociale.BackColor
        If v_Colore.ShowDialog() = DialogResult.OK Then
            ColoreRagioneSociale.BackColor = v_Colore.Color
            Modificato = True
        End If
        ' The preview is redrawn whether or not a colour was chosen, and focus then returns to the
        ' RagioneSociale field.
        CaricaEsempiFont()
        RagioneSociale.Focus()
    End Sub

    Private Sub ColoreRighe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColoreRighe.Click
        ' Same flow as the company name colour; the swatch's BackColor is the stored value, and
        ' focus goes to Indirizzo after the dialog.
        Dim v_Colore As New ColorDialog
        v_Colore.Color = ColoreRighe.BackColor
        If v_Colore.ShowDialog() = DialogResult.OK Then
            ColoreRighe.BackColor = v_Colore.Color
            Modificato = True
        End If
        CaricaEsempiFont()
        Indirizzo.Focus()
    End Sub

    Private Sub ColoreLinea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColoreLinea.Click

        ' The separator line colour follows the same pattern but moves focus nowhere after the
        ' dialog.
        Dim v_Colore As New ColorDialog
        v_Colore.Color = ColoreLinea.BackColor
        If v_Colore.ShowDialog() = DialogResult.OK Then
            ColoreLinea.BackColor = v_Colore.Color
            Modificato = True
        End If
        CaricaEsempiFont()
    End Sub

    Private Sub VisualizzaIntestazioneInStampa_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaIntestazioneInStampa.MouseUp
        ' Showing or hiding the heading only marks a change; unlike the line toggle below, it does
        ' not redraw the preview.
        Modificato = True
    End Sub

    Private Sub VisualizzaLineaInStampa_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaLineaInStampa.MouseUp
        CaricaEsempiFont()
        Modificato = True
    End Sub

    Private Sub SelezionaImmagineFinePagina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelezionaImmagineFinePagina.Click
        ' The dialog is reset on every use, since OpenFileDialog1 is shared with the A5 image
        ' picker, which sets its own title.
        OpenFileDialog1.Filter = "File immagine|*.bmp;*.jpg;*.png|Tutti i file|*.*" & Chr(34)
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Seleziona immagine per fine pagina documenti..."
        ' Browsing starts in the user's Personal (documents) folder.
        OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The image is loaded from disk here only so its pixel size can be checked before
            ' anything is accepted.
            Dim Immagine As System.Drawing.Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
            ' Width is capped at 4000 and height at 3000, so a 4000 x 3000 image passes but a 3000
            ' x 4000 portrait image is rejected because its height is 4000.
            If Immagine.Width > 4000 Or Immagine.Height > 3000 Then
                MsgBox("Risoluzione immagine troppo grande!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim FileImmagine As New System.IO.FileInfo(OpenFileDialog1.FileName)
            ' Bytes are divided by 1048576 to get megabytes; a 5,242,880-byte file gives exactly
            ' 5.0 and is accepted, while a 6,291,456-byte file gives 6.0 and is rejected.
            Dim FileDimensioneMB As Double = FileImmagine.Length / 1048576.0
            If FileDimensioneMB > 5 Then
                MsgBox("File immagine troppo grande!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' The picture box shows the file straight from disk, and the path text box is what
            ' SalvaImmagineFinePaginaDocumenti later reads; the database is untouched until that
            ' save runs.
            ImmagineFinePaginaDocumenti.ImageLocation = OpenFileDialog1.FileName
            PercorsoImmagineFinePagina.Text = OpenFileDialog1.FileName
            Modificato = True
            ' Picking an image also turns on the shared display option and hides the cover panel
            ' over the preview.
            VisualizzaImmagineFinePaginaInDocumenti.Checked = True
            CopriImmagine.Visible = False
        End If

    End Sub


    Private Sub CancellaImmagineFinePagina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaImmagineFinePagina.Click
        ' Clearing only empties the preview and puts the marker "CancellaImmagine" in the path
        ' box; the stored row is deleted later, when SalvaImmagineFinePaginaDocumenti sees that
        ' marker.
        ImmagineFinePaginaDocumenti.Image = Nothing
        PercorsoImmagineFinePagina.Text = "CancellaImmagine"
        CopriImmagine.Visible = True
        Modificato = True
        ' The display option is shared with the A5 image, so it is unchecked only when the A5
        ' preview is also empty.
        If ImmagineFinePaginaDocumentiA5.Image Is Nothing Then VisualizzaImmagineFinePaginaInDocumenti.Checked = False
    End Sub

    ''' <summary>
    ''' Reads the stored footer image into the preview; if there is no row, or its base64 column is
    ''' empty, the picture box and cover panel are left as they were.
    ''' </summary>
    Sub CaricaImmagineFinePaginaDocumenti()
        Dim Comando As New MySqlCommand
        g_Comando = "Select * FROM TabellaImmagini Where Tipo = 'ImmagineFinePaginaDocumenti'"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB_FILE
        ' The connection must already be open, and this reader must be closed before another
        ' command runs on the same connection.
        Dim dataReader As MySqlDataReader = Comando.ExecuteReader
        If dataReader.HasRows Then
            ' Only the first row of this type is read.
            dataReader.Read()
            If dataReader("ImmagineBase64") <> "" Then

                Dim byteImmagine() As Byte = ConvertiBase64InByte(dataReader("ImmagineBase64"))
                Dim MemStream As New System.IO.MemoryStream(byteImmagine)
                MemStream.Write(byteImmagine, 0, byteImmagine.Length)

                ImmagineFinePaginaDocumenti.Image = New Bitmap(MemStream)
                ' StretchImage fits the image to the box whatever its aspect ratio.
                ImmagineFinePaginaDocumenti.SizeMode = PictureBoxSizeMode.StretchImage
                MemStream.Close()
                ' The cover panel is hidden only when an image was actually decoded.
                CopriImmagine.Visible = False

            End If

        End If
        ' Closing the reader frees the connection for the next command.
        dataReader.Close()

    End Sub

    ''' <summary>
    ''' Runs at save time: the marker "CancellaImmagine" deletes the stored image and then leaves an
    ''' empty path, and an empty path means nothing is written, so a footer that was only loaded,
    ''' never changed, stays as stored.
    ''' </summary>
    Sub SalvaImmagineFinePaginaDocumenti()
        Dim Comando As New MySqlCommand
        If PercorsoImmagineFinePagina.Text = "CancellaImmagine" Then
            CancellaImmagineDBFinePaginaDocumenti()
            PercorsoImmagineFinePagina.Text = ""
        End If
        If PercorsoImmagineFinePagina.Text = "" Then Exit Sub
        ' Existing rows of this type are deleted before the SELECT below is built; this order
        ' matters because the delete method also writes g_Comando.
        CancellaImmagineDBFinePaginaDocumenti()
        g_Comando = "Select Indice from TabellaImmagini where Tipo = 'ImmagineFinePaginaDocumenti'"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB_FILE
        Dim dataReader As MySqlDataReader = Comando.ExecuteReader
        ' If a row is found it is rewritten with UPDATE, otherwise a new row is inserted; both
        ' statements take the image through the @ImmagineBase64 parameter, not through text joined
        ' into the SQL.
        If dataReader.HasRows = True Then
            dataReader.Read()

            'SE ESISTE GIA' LO SOSTITUISCO
            g_Comando = "UPDATE TabellaImmagini SET "
            g_Comando = g_Comando & "Tipo = 'ImmagineFinePaginaDocumenti', "
            g_Comando = g_Comando & "IndiceAssociato = 0, "
            g_Comando = g_Comando & "ImmagineBase64 = @ImmagineBase64 "
            g_Comando = g_Comando & "WHERE Tipo = 'ImmagineFinePaginaDocumenti' and Indice = 0 "
        Else

            'SE NON ESISTE LO CREO
            g_Comando = "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'ImmagineFinePaginaDocumenti', "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "@ImmagineBase64 "
            g_Comando = g_Comando & ")"
        End If
        ' The reader is closed before the same command object is reused for the write.
        dataReader.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB_FILE
        ' The file is read and encoded only now, so it must still exist at the chosen path when
        ' settings are saved.
        Comando.Parameters.AddWithValue("@ImmagineBase64", ConvertiFileInBase64(PercorsoImmagineFinePagina.Text))
        Comando.ExecuteNonQuery()
        Comando.Dispose()

    End Sub

    ''' <summary>
    ''' Removes every row of this type, not just one, so only the following insert decides what is
    ''' stored.
    ''' </summary>
    Sub CancellaImmagineDBFinePaginaDocumenti()
        Dim Comando As New MySqlCommand
        g_Comando = "DELETE from TabellaImmagini Where Tipo = 'ImmagineFinePaginaDocumenti'"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB_FILE
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' A5 counterpart of the footer picker, with its own picture box, path box and cover panel but
    ''' the same size limits and the same shared display option.
    ''' </summary>
    Private Sub SelezionaImmagineFinePaginaA5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelezionaImmagineFinePaginaA5.Click
        OpenFileDialog1.Filter = "File immagine|*.bmp;*.jpg;*.png|Tutti i file|*.*" & Chr(34)
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Seleziona immagine per fine pagina documenti A5..."
        OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim Immagine As System.Drawing.Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
            If Immagine.Width > 4000 Or Immagine.Height > 3000 Then
                MsgBox("Risoluzione immagine troppo grande!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim FileImmagine As New System.IO.FileInfo(OpenFileDialog1.FileName)
            Dim FileDimensioneMB As Double = FileImmagine.Length / 1048576.0
            If FileDimensioneMB > 5 Then
                MsgBox("File immagine troppo grande!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ImmagineFinePaginaDocumentiA5.ImageLocation = OpenFileDialog1.FileName
            PercorsoImmagineFinePaginaA5.Text = OpenFileDialog1.FileName
            Modificato = True
            VisualizzaImmagineFinePaginaInDocumenti.Checked = True
            CopriImmagineA5.Visible = False
        End If

    End Sub

    Private Sub CancellaImmagineFinePaginaA5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaImmagineFinePaginaA5.Click
        ' Like the full-size clear, this only sets the "CancellaImmagine" marker;
        ' SalvaImmagineFinePaginaDocumentiA5 performs the actual delete.
        ImmagineFinePaginaDocumentiA5.Image = Nothing
        PercorsoImmagineFinePaginaA5.Text = "CancellaImmagine"
        CopriImmagineA5.Visible = True
        Modificato = True
        ' The shared display option is turned off only when the full-size footer preview is empty
        ' too.
        If ImmagineFinePaginaDocumenti.Image Is Nothing Then VisualizzaImmagineFinePaginaInDocumenti.Checked = False
    End Sub

    ''' <summary>
    ''' Same save rules as the full-size footer, but on rows of type ImmagineFinePaginaDocumentiA5
    ''' and the A5 path box.
    ''' </summary>
    Sub SalvaImmagineFinePaginaDocumentiA5()
        Dim Comando As New MySqlCommand
        If PercorsoImmagineFinePaginaA5.Text = "CancellaImmagine" Then
            CancellaImmagineDBFinePaginaDocumentiA5()
            PercorsoImmagineFinePaginaA5.Text = ""
        End If
        If PercorsoImmagineFinePaginaA5.Text = "" Then Exit Sub
        ' Must run before g_Comando is set to the SELECT, since the delete method overwrites that
        ' shared string.
        CancellaImmagineDBFinePaginaDocumentiA5()
        g_Comando = "Select Indice from TabellaImmagini where Tipo = 'ImmagineFinePaginaDocumentiA5'"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB_FILE
        Dim dataReader As MySqlDataReader = Comando.ExecuteReader
        If dataReader.HasRows = True Then
            dataReader.Read()

            'SE ESISTE GIA' LO SOSTITUISCO
            g_Comando = "UPDATE TabellaImmagini SET "
            g_Comando = g_Comando & "Tipo = 'ImmagineFinePaginaDocumentiA5', "
            g_Comando = g_Comando & "IndiceAssociato = 0, "
            g_Comando = g_Comando & "ImmagineBase64 = @ImmagineBase64 "
            g_Comando = g_Comando & "WHERE Tipo = 'ImmagineFinePaginaDocumentiA5' and Indice = 0 "
        Else

            'SE NON ESISTE LO CREO
            g_Comando = "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'ImmagineFinePaginaDocumentiA5', "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "@ImmagineBase64 "
            g_Comando = g_Comando & ")"
        End If
        dataReader.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB_FILE
        ' The A5 file is read from disk here, at save time.
        Comando.Parameters.AddWithValue("@ImmagineBase64", ConvertiFileInBase64(PercorsoImmagineFinePaginaA5.Text))
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the A5 footer from its own row type; an empty or missing row leaves the A5 preview and
    ''' its cover unchanged.
    ''' </summary>
    Sub CaricaImmagineFinePaginaDocumentiA5()
        Dim Comando As New MySqlCommand
        g_Comando = "Select * FROM TabellaImmagini Where Tipo = 'ImmagineFinePaginaDocumentiA5'"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB_FILE
        Dim dataReader As MySqlDataReader = Comando.ExecuteReader
        If dataReader.HasRows Then
            dataReader.Read()
            If dataReader("ImmagineBase64") <> "" Then

                Dim byteImmagine() As Byte = ConvertiBase64InByte(dataReader("ImmagineBase64"))
                Dim MemStream As New System.IO.MemoryStream(byteImmagine)
                MemStream.Write(byteImmagine, 0, byteImmagine.Length)

                ImmagineFinePaginaDocumentiA5.Image = New Bitmap(MemStream)
                ImmagineFinePaginaDocumentiA5.SizeMode = PictureBoxSizeMode.StretchImage
                MemStream.Close()
                ' Only a decoded image hides the A5 cover panel.
                CopriImmagineA5.Visible = False

            End If

        End If
        dataReader.Close()
    End Sub

    ''' <summary>
    ''' Deletes all A5 footer rows, leaving the full-size footer untouched.
    ''' </summary>
    Sub CancellaImmagineDBFinePaginaDocumentiA5()
        Dim Comando As New MySqlCommand
        g_Comando = "DELETE from TabellaImmagini Where Tipo = 'ImmagineFinePaginaDocumentiA5'"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB_FILE
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' Restores the default look for the heading, the separator line and the body lines, then
    ''' refreshes the preview once and marks the form modified so the defaults are saved.
    ''' </summary>
    Private Sub ImpostaParametriDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpostaParametriDefault.Click
        FontRagioneSociale.Text = "Arial"
        RagioneSocialeGrassetto.Checked = True
        RagioneSocialeInCorsivo.Checked = False
        DimensioneCarattereRagioneSocialeInStampa.Text = "16"
        ColoreRagioneSociale.BackColor = Color.FromArgb(0, 0, 0)

        ' The default separator line is RGB 0, 0, 192, a dark blue, while both text colours
        ' default to black.
        ColoreLinea.BackColor = Color.FromArgb(0, 0, 192)
        VisualizzaLineaInStampa.Checked = True

        FontRighe.Text = "Arial"
        RigheGrassetto.Checked = False
        RigheInCorsivo.Checked = False
        DimensioneCarattereRigheInStampa.Text = "9"
        ColoreRighe.BackColor = Color.FromArgb(0, 0, 0)
        CaricaEsempiFont()
        Modificato = True
    End Sub

    Private Sub VisualizzaLogoInDocumenti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualizzaLogoInDocumenti.CheckedChanged
        ' Toggling the logo only refreshes the preview and does not set Modificato.
        CaricaEsempiFont()
    End Sub

    Private Sub InformazioniRecuperoPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniRecuperoPassword.Click
        ' Any error while building or showing the information dialog is ignored, and normal error
        ' handling is restored at the end.
        On Error Resume Next
        ' The help text goes through the shared g_TestoInformazioni, which F_Informazioni reads,
        ' so it must be set before the dialog opens; Chr(224) is the accented a, and two Chr(13)
        ' Chr(10) pairs leave a blank line between paragraphs.
        g_TestoInformazioni = "Inserendo una domanda ed una risposta si potr" & Chr(224) & " recuperare la password di accesso dell'amministratore." & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        g_TestoInformazioni = g_TestoInformazioni & "Nel caso di password dimenticata, all'avvio sar" & Chr(224) & " possibile rispondere alla domanda qui inserita ed in caso di risposta corretta verr" & Chr(224) & " suggerita una parte della password."

        F_Informazioni.ShowDialog()
        On Error GoTo 0
    End Sub

    Private Sub RitenutaAccontoProposta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RitenutaAccontoProposta.KeyPress
        ' Key code 46 is the period, which is turned into a comma as the user types so the
        ' withholding rate is entered with a comma as decimal separator.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 46 Then e.KeyChar = ","c
    End Sub

    Private Sub IT_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IT.MouseUp
        ' Changing IT only refreshes the preview.
        CaricaEsempiFont()
    End Sub

    Private Sub NomeCodiceIdentificativoArticoloSeriale_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NomeCodiceIdentificativoArticoloSeriale.MouseUp
        ' The three article-code naming options only mark the form modified.
        Modificato = True
    End Sub

    Private Sub NomeCodiceIdentificativoArticoloMatricola_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NomeCodiceIdentificativoArticoloMatricola.MouseUp
        Modificato = True
    End Sub

    Private Sub NomeCodiceIdentificativoArticoloIMEI_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NomeCodiceIdentificativoArticoloIMEI.MouseUp
        Modificato = True
    End Sub

    Private Sub FormatoNumerazioneDocumenti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormatoNumerazioneDocumenti.SelectedIndexChanged
        ' A new document-numbering format only marks the form modified.
        Modificato = True
    End Sub

    Private Sub PredefinitoAcquisto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoAcquisto.CheckedChanged
        ' Each of the twelve default-price options, purchase and sales levels 1 to 5, each net or
        ' VAT-inclusive, refreshes the price images through CaricaImmaginiPrezziPredefiniti when
        ' its checked state changes.
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileAcquisto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileAcquisto.Click
        ' Clicking an image checks its option, which raises CheckedChanged and so refreshes the
        ' images.
        PredefinitoAcquisto.Checked = True
    End Sub

    Private Sub PredefinitoAcquistoIvato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoAcquistoIvato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoAcquisto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoAcquisto.Click
        PredefinitoAcquistoIvato.Checked = True
    End Sub

    Private Sub PredefinitoVendita1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita1.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileVendita1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileVendita1.Click
        PredefinitoVendita1.Checked = True
    End Sub

    Private Sub PredefinitoVendita1Ivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita1Ivato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoVendita1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoVendita1.Click
        PredefinitoVendita1Ivato.Checked = True
    End Sub

    Private Sub PredefinitoVendita2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita2.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileVendita2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileVendita2.Click
        PredefinitoVendita2.Checked = True
    End Sub

    Private Sub PredefinitoVendita2Ivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita2Ivato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoVendita2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoVendita2.Click
        PredefinitoVendita2Ivato.Checked = True
    End Sub

    Private Sub PredefinitoVendita3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita3.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileVendita3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileVendita3.Click
        PredefinitoVendita3.Checked = True
    End Sub

    Private Sub PredefinitoVendita3Ivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita3Ivato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoVendita3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoVendita3.Click
        PredefinitoVendita3Ivato.Checked = True
    End Sub

    Private Sub PredefinitoVendita4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita4.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileVendita4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileVendita4.Click
        PredefinitoVendita4.Checked = True
    End Sub

    Private Sub PredefinitoVendita4Ivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita4Ivato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoVendita4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoVendita4.Click
        PredefinitoVendita4Ivato.Checked = True
    End Sub

    Private Sub PredefinitoVendita5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita5.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileVendita5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileVendita5.Click
        PredefinitoVendita5.Checked = True
    End Sub

    Private Sub PredefinitoVendita5Ivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita5Ivato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoVendita5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoVendita5.Click
        PredefinitoVendita5Ivato.Checked = True
    End Sub

    ''' <summary>
    ''' Modificato is set from MouseUp on the images and options, not from CheckedChanged, so
    ''' options checked by code while loading refresh the images without marking the form modified.
    ''' </summary>
    Private Sub ImmagineImponibileAcquisto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileAcquisto.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineIvatoAcquisto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoAcquisto.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineImponibileVendita1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileVendita1.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineIvatoVendita1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoVendita1.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineImponibileVendita2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileVendita2.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineIvatoVendita2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoVendita2.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineImponibileVendita3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileVendita3.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineIvatoVendita3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoVendita3.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineImponibileVendita4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileVendita4.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineIvatoVendita4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoVendita4.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineImponibileVendita5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileVendita5.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineIvatoVendita5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoVendita5.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoAcquisto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoAcquisto.MouseUp
        ' A mouse click on a default-price option itself also marks the form modified, as a click
        ' on its image does.
        Modificato = True
    End Sub

    Private Sub PredefinitoAcquistoIvato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoAcquistoIvato.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoVendita1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita1.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoVendita1Ivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita1Ivato.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoVendita2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita2.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoVendita2Ivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita2Ivato.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoVendita3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita3.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoVendita3Ivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita3Ivato.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoVendita4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita4.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoVendita4Ivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita4Ivato.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoVendita5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita5.MouseUp
        Modificato = True
    End Sub

    Private Sub PredefinitoVendita5Ivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PredefinitoVendita5Ivato.MouseUp
        ' The last default option, VAT-inclusive sales level 5, is handled the same way.
        Modificato = True
    End Sub

End Class
