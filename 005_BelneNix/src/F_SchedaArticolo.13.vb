' Drives the article card form. On load it prepares field colours, labels and combo lists, then
' clears every field with PulisciCampi. If another form has left an article index or code in the
' shared globals, it loads that article and resets the global so the next opening starts blank. A
' Modificato flag guards closing: VerificaModificato offers to save through SalvaArticolo_Click
' and reports whether the close may go on. The article picture is handled in two steps. The
' selection handlers only change the preview and the PercorsoImmagine text. SalvaImmagine later
' turns that text into a delete, an update or an insert in TabellaImmagini on the file database,
' and CaricaImmagine reads the Base64 text back into the picture box.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Form"

    Private Sub F_SchedaArticolo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm

        Me.Text = "BelneNix    -    Scheda Articolo"

        Codice.BackColor = g_ColoreCampiObbligatori
        Descrizione.BackColor = g_ColoreCampiObbligatori

        ' Users other than the administrator lose the labels button unless they have the label
        ' printing permission; the administrator always keeps it.
        If g_Utente <> "Amministratore" Then
            If g_PermessiStampaEtichette = False Then Etichette.Visible = False
        End If

        ' La colonna descrizione della griglia magazzini viene ricostruita da AggiornaGrigliaMagazzini
        ColumnDescrizioneMagazzino = New DataGridViewTextBoxColumn()

        TextBoxMagazzinoInUso.Text = g_DescrizioneMagazzino

        'Carica le etichette dei campi
        LabelCampo1.Text = g_NomeCampo1Articolo
        LabelCampo2.Text = g_NomeCampo2Articolo
        LabelCampo3.Text = g_NomeCampo3Articolo
        LabelCampo4.Text = g_NomeCampo4Articolo

        ' The combo lists are filled before PulisciCampi, and the field reset runs before any
        ' incoming article is loaded, so CaricaArticolo writes over a blank form with its lists
        ' ready.
        CaricaComboCodiceIva()
        CaricaUM()
        CaricaFornitori()
        CaricaCombo()

        PulisciCampi()

        'Articolo richiamato da un altro form
        If g_IndiceArticolo <> 0 Then
            ' The index takes priority over the code when both are set; each global is cleared
            ' after use so a later opening of the form does not reload the same article.
            Indice.Text = g_IndiceArticolo
            CaricaArticolo("Indice")
            g_IndiceArticolo = 0
        ElseIf g_CodiceArticolo <> "" Then
            Codice.Text = g_CodiceArticolo
            CaricaArticolo("Codice")
            g_CodiceArticolo = ""
        End If

        ' Cleared last, so whatever the loading steps above did to the flag, a freshly opened card
        ' closes without a save prompt.
        Modificato = False

    End Sub

    Private Sub F_SchedaArticolo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        'Ricarica le combo dopo la configurazione dei campi
        If AggiornaCombo = True Then
            CaricaCombo()
            AggiornaCombo = False
        End If

    End Sub

    Private Sub F_SchedaArticolo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' An unsaved card asks first; Cancel or a failed save sets e.Cancel and keeps the form
        ' open.
        If Modificato = True Then
            If VerificaModificato() = False Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        g_AperturaConInvio = False

        ' The open warehouse list is not refreshed here; it is only told to refresh on its next
        ' activation, and only when an article was created, changed or deleted.
        If F_Magazzino.Visible = True And (ArticoloCancellato Or ArticoloCreato Or ArticoloModificato) Then
            g_AggiornaF_MagazzinoInActivated = True
        End If

    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

#End Region

#Region "Controlli"

    ''' <summary>
    ''' Returns True when closing may go on. Yes saves through SalvaArticolo_Click with the
    ''' confirmation message suppressed and returns whether that save set RegistrazioneCompletata.
    ''' No returns True and drops the edits. Cancel assigns nothing, so the function returns False.
    ''' </summary>
    Public Function VerificaModificato() As Boolean
        Select Case MsgBox("Salvare le modifiche apportate all'articolo?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                RegistrazioneCompletata = False
                NoMSGConfermaOperazione = True
                SalvaArticolo_Click("", AcceptButton)
                ' Put back at once, so only this save runs without the confirmation message.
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
    ''' The checks stop at the first failure, which moves focus to the field to fill in.
    ''' </summary>
    Public Function ControllaCampi() As Boolean

        ControllaCampi = True

        ' Trim makes a code made only of spaces count as empty; the same holds for the description
        ' below.
        If Trim(Codice.Text) = "" Then
            MsgBox("Attenzione inserire il codice dell'articolo!", MsgBoxStyle.Critical)
            Codice.Focus()
            ControllaCampi = False
            Exit Function
        End If

        If Trim(Descrizione.Text) = "" Then
            MsgBox("Attenzione inserire la descrizione dell'articolo!", MsgBoxStyle.Critical)
            Descrizione.Focus()
            ControllaCampi = False
            Exit Function
        End If

    End Function

#End Region

#Region "Pulizia campi"

    ''' <summary>
    ''' Resets the form to a blank article. Grids are rebuilt for Indice 0, so they come back empty.
    ''' </summary>
    Public Sub PulisciCampi()

        ' Errors from any single control are ignored so the reset reaches the end and clears the
        ' modified flags; On Error GoTo 0 at the end restores normal error handling for the
        ' caller.
        On Error Resume Next

        Indice.Text = ""
        Codice.Text = ""
        Descrizione.Text = ""
        UM.Text = ""
        CodiceIva.Text = ""
        ValoreIva.Text = ""
        Note.Text = ""

        PrezzoAcquisto.Text = ""
        PrezzoVendita1.Text = ""
        PrezzoVendita2.Text = ""
        PrezzoVendita3.Text = ""
        PrezzoVendita4.Text = ""
        PrezzoVendita5.Text = ""

        PrezzoAcquistoIvaInclusa.Text = ""
        PrezzoVendita1IvaInclusa.Text = ""
        PrezzoVendita2IvaInclusa.Text = ""
        PrezzoVendita3IvaInclusa.Text = ""
        PrezzoVendita4IvaInclusa.Text = ""
        PrezzoVendita5IvaInclusa.Text = ""

        RicaricoVendita1.Text = ""
        RicaricoVendita2.Text = ""
        RicaricoVendita3.Text = ""
        RicaricoVendita4.Text = ""
        RicaricoVendita5.Text = ""

        ScontoAcquistoTEXT.Text = ""
        ScontoVendita1TEXT.Text = ""
        ScontoVendita2TEXT.Text = ""
        ScontoVendita3TEXT.Text = ""
        ScontoVendita4TEXT.Text = ""
        ScontoVendita5TEXT.Text = ""

        Sconto1Acquisto.Text = ""
        Sconto2Acquisto.Text = ""
        Sconto1Vendita1.Text = ""
        Sconto2Vendita1.Text = ""
        Sconto1Vendita2.Text = ""
        Sconto2Vendita2.Text = ""
        Sconto1Vendita3.Text = ""
        Sconto2Vendita3.Text = ""
        Sconto1Vendita4.Text = ""
        Sconto2Vendita4.Text = ""
        Sconto1Vendita5.Text = ""
        Sconto2Vendita5.Text = ""

        Campo1.Text = ""
        Campo2.Text = ""
        Campo3.Text = ""
        Campo4.Text = ""
        Campo5.Text = ""

        UMCampoCalcolato.Text = ""
        ValoreCampoCalcolato.Text = ""
        DicituraAggiuntivaCampoCalcolato.Text = ""

        ScortaMinima.Text = ""
        QuantitaRiordino.Text = ""
        Giacenza.Text = ""
        GiacenzaFisica.Text = ""
        Impegnati.Text = ""
        OrdinatiPerCliente.Text = ""
        OrdinatiAFornitore.Text = ""

        ' Un nuovo articolo è attivo, movimenta il magazzino ed è presente in tutti i magazzini
        ArticoloAttivo.Checked = True
        NonMovimentaMagazzino.Checked = False
        EscludiDaStampaListino.Checked = False
        AggiornaSoloPrezzoFornitore.Checked = True
        InTuttiIMagazzini.Checked = True
        Articolo.Checked = True

        ' Listini predefiniti come da configurazione
        PredefinitoAcquisto.Checked = g_PredefinitoAcquisto
        PredefinitoAcquistoIvato.Checked = g_PredefinitoAcquistoIvato
        PredefinitoVendita1.Checked = g_PredefinitoVendita1
        PredefinitoVendita1Ivato.Checked = g_PredefinitoVendita1Ivato
        PredefinitoVendita2.Checked = g_PredefinitoVendita2
        PredefinitoVendita2Ivato.Checked = g_PredefinitoVendita2Ivato
        PredefinitoVendita3.Checked = g_PredefinitoVendita3
        PredefinitoVendita3Ivato.Checked = g_PredefinitoVendita3Ivato
        PredefinitoVendita4.Checked = g_PredefinitoVendita4
        PredefinitoVendita4Ivato.Checked = g_PredefinitoVendita4Ivato
        PredefinitoVendita5.Checked = g_PredefinitoVendita5
        PredefinitoVendita5Ivato.Checked = g_PredefinitoVendita5Ivato
        CaricaImmaginiPrezziPredefiniti()

        PercorsoImmagine.Text = ""
        ImmagineArticolo.Image = ImmagineNoImage.Image

        GroupBoxUltimiAcquisti.Visible = False
        GroupBoxSpostamentoArticolo.Visible = False

        DimensionaGrigliaCodiciABarre()
        PulisciCampiCodiciABarre()

        AggiornaGrigliaCodiciFatturaPA()
        PulisciCampiCodiciFatturaPA()

        AggiornaGrigliaFornitori()
        PulisciCampiFornitori()

        ' The lot grid is rebuilt only when some document uses lot handling, while its input
        ' fields are cleared either way.
        If g_NessunDocumentoConGestioneLotti = False Then AggiornaGrigliaLotti()
        PulisciCampiLotti()

        AggiornaGrigliaMagazzini()
        DimensionaGrigliaSerialiDisponibili()
        CaricaUltimoPrezzo()
        AbilitaArticoloComposto()
        AggiornaLabelAllegati()

        ' These flags drive the warehouse refresh decision in FormClosing; clearing them here
        ' forgets any create or change made on the previous article.
        ArticoloCreato = False
        ArticoloModificato = False
        MovimentiArticoloModificati = False

        Modificato = False

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Clears the supplier entry fields and the grid selection but leaves the grid rows in place;
    ''' errors are ignored as in PulisciCampi.
    ''' </summary>
    Public Sub PulisciCampiFornitori()
        On Error Resume Next
        IndiceFornitori.Text = ""
        Fornitore.Text = ""
        IndiceFornitore.Text = ""
        CodiceFornitore.Text = ""
        CodiceArticoloFornitore.Text = ""
        PrezzoFornitore.Text = ""
        ScontoFornitoreTEXT.Text = ""
        Sconto1Fornitore.Text = ""
        Sconto2Fornitore.Text = ""

        GrigliaFornitori.ClearSelection()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Only the barcode input and the grid selection are cleared; the barcode rows stay.
    ''' </summary>
    Public Sub PulisciCampiCodiciABarre()
        On Error Resume Next
        CodiceABarre.Text = ""

        GrigliaCodiciABarre.ClearSelection()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Clears the electronic-invoice code inputs and deselects the grid, leaving its rows.
    ''' </summary>
    Public Sub PulisciCampiCodiciFatturaPA()
        On Error Resume Next
        IndiceCodiceFatturaPA.Text = ""
        CodiceFatturaPA.Text = ""
        ValoreCodiceFatturaPA.Text = ""

        GrigliaCodiciFatturaPA.ClearSelection()
        On Error GoTo 0
    End Sub

#End Region

#Region "Immagine articolo"

    Private Sub SelezionaImmagineArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelezionaImmagineArticolo.Click
        ' The filter offers bmp, jpg and png pictures plus a catch-all for any file, and the
        ' dialog opens in the user's documents folder.
        OpenFileDialog1.Filter = ("File immagine|*.bmp;*.jpg;*.png|Tutti i file|*.*")
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Seleziona immagine da associare all'articolo..."
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' L'immagine viene solo visualizzata: SalvaImmagine legge il file al salvataggio
            ImmagineArticolo.ImageLocation = OpenFileDialog1.FileName
            PercorsoImmagine.Text = OpenFileDialog1.FileName
            ' Marking the card modified makes closing ask whether to save.
            Modificato = True
        End If
    End Sub

    Private Sub CancellaImmagineArticolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaImmagineArticolo.Click
        ' La riga nel database viene cancellata da SalvaImmagine
        ImmagineArticolo.ImageLocation = Nothing
        ImmagineArticolo.Image = ImmagineNoImage.Image
        ' SalvaImmagine tests PercorsoImmagine for exactly this text to run the delete.
        PercorsoImmagine.Text = "CancellaImmagine"
        Modificato = True
    End Sub

    ''' <summary>
    ''' Writes the picture chosen in PercorsoImmagine as Base64 in TabellaImmagini (Tipo
    ''' 'ImmagineArticolo') for the article, or deletes it after CancellaImmagineArticolo. An empty
    ''' path leaves the stored picture as it is.
    ''' </summary>
    Public Sub SalvaImmagine(ByVal IndiceArticoloTMP As Long)

        Dim MyCmd As New MySqlCommand
        Dim MyRd As MySqlDataReader

        ' After the delete the path is emptied, so the check below exits without writing a new
        ' picture.
        If PercorsoImmagine.Text = "CancellaImmagine" Then
            g_Comando = "DELETE from TabellaImmagini where IndiceAssociato = " & IndiceArticoloTMP & " and Tipo = 'ImmagineArticolo' "
            MyCmd.CommandText = g_Comando
            MyCmd.Connection = ConnessioneDB_FILE
            MyCmd.ExecuteNonQuery()
            PercorsoImmagine.Text = ""
        End If

        ' An empty path means nothing was chosen since the last save, so the stored row is left
        ' untouched.
        If PercorsoImmagine.Text = "" Then
            MyCmd.Dispose()
            Exit Sub
        End If

        ' An existing row for the article is overwritten in place; otherwise a new row is
        ' inserted.
        g_Comando = "Select Indice from TabellaImmagini where Tipo = 'ImmagineArticolo' and IndiceAssociato = " & IndiceArticoloTMP & " "
        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB_FILE
        MyRd = MyCmd.ExecuteReader
        If MyRd.HasRows Then
            g_Comando = "UPDATE TabellaImmagini SET "
            g_Comando = g_Comando & "ImmagineBase64 = @ImmagineBase64 "
            g_Comando = g_Comando & "WHERE Tipo = 'ImmagineArticolo' and IndiceAssociato = " & IndiceArticoloTMP & " "
        Else
            g_Comando = "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'ImmagineArticolo', "
            g_Comando = g_Comando & "" & IndiceArticoloTMP & ", "
            g_Comando = g_Comando & "@ImmagineBase64 "
            g_Comando = g_Comando & ")"
        End If
        ' The reader must be closed before the same connection can run the write, since a MySQL
        ' connection allows one open reader at a time.
        MyRd.Close()

        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB_FILE
        ' The Base64 text is passed as a parameter value, not pasted into the SQL string.
        MyCmd.Parameters.AddWithValue("@ImmagineBase64", ConvertiFileInBase64(PercorsoImmagine.Text))
        MyCmd.ExecuteNonQuery()
        MyCmd.Dispose()

        ' Emptied after writing, so a second save with no new selection skips the write.
        PercorsoImmagine.Text = ""

    End Sub

    ''' <summary>
    ''' Shows the stored picture of the article. With no stored picture the box keeps what it
    ''' shows (CaricaArticolo sets the "no image" picture first).
    ''' </summary>
    Public Sub CaricaImmagine(ByVal IndiceArticoloTMP As Long)

        Dim MyCmd As New MySqlCommand
        Dim MyRd As MySqlDataReader

        g_Comando = "Select ImmagineBase64 FROM TabellaImmagini Where Tipo = 'ImmagineArticolo' and IndiceAssociato = " & IndiceArticoloTMP & ""
        MyCmd.CommandText = g_Comando
        MyCmd.Connection = ConnessioneDB_FILE
        MyRd = MyCmd.ExecuteReader
        If MyRd.HasRows Then
            MyRd.Read()
            ' A NULL or empty Base64 column is treated like a missing row and changes nothing.
            If Not IsDBNull(MyRd.Item("ImmagineBase64")) AndAlso MyRd.Item("ImmagineBase64") <> "" Then
                Dim data As Byte() = ConvertiBase64InByte(MyRd.Item("ImmagineBase64"))
                Dim mstream As New System.IO.MemoryStream(data)
                ' The Bitmap is built over the memory stream, which is not closed here; GDI+ needs
                ' the source stream for as long as the image is used.
                Dim bm As New System.Drawing.Bitmap(mstream)
                ImmagineArticolo.Image = bm
                ' StretchImage fits the stored picture to the box and distorts it when the aspect
                ' ratios differ.
                ImmagineArticolo.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        End If
        MyRd.Close()
        MyCmd.Dispose()

    End Sub

#End Region

End Class
