' Handles the article form's actions for deleting the current article, duplicating it into a new
' unsaved record, renaming the custom field labels and applying a purchase discount, plus small
' key and text-change handlers. Deletion first passes a licence check, a selected-record check and
' confirmation prompts. It then sends every dependent-table statement as one semicolon-joined
' batch on ConnessioneDB, and sends attachments and images separately on ConnessioneDB_FILE. Many
' handlers share form state through the Modificato flag and through globals such as g_Comando and
' g_PasswordValore. The label renames depend on a fixed order of steps: validate the new name with
' ControllaNomeCampi, write it back to the label, then persist all four names with SalvaNomeCampo.
Imports MySql.Data.MySqlClient


Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Before deleting, the user must pass up to four gates: licence type, a loaded record, a
    ''' yes/no prompt and, when the article is in use, a second prompt plus a typed confirmation
    ''' word. Only after all gates pass is any SQL built.
    ''' </summary>
    Private Sub CancellaArticolo_Click(sender As Object, e As EventArgs) Handles CancellaArticolo.Click


        ' --------------------------------
        ' Cancella l'articolo corrente
        ' --------------------------------
        Dim sSql As New MySqlCommand
        Dim MyComando As String
        Dim MyTestoPerControllo As String


        ' The read-only licence type blocks deletion before any prompt appears, so no dialog or
        ' database work happens.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        ' ------------------------
        ' controlla obbligatorietà
        ' ------------------------
        If Val(Indice.Text) = 0 Then
            ' Val returns 0 for empty or non-numeric text in Indice, so a form with no saved
            ' record loaded stops here.
            MsgBox("Selezionare l'articolo da cancellare!", vbCritical)
            Exit Sub
        End If

        ' Answering No leaves the database and form untouched.
        If MsgBox("Attenzione, cancellare l'articolo: " & Descrizione.Text & " ?", vbQuestion + vbYesNo) = vbNo Then Exit Sub

        ' -------------------------------------------
        ' controllo che l'articolo non sia utilizzato
        ' -------------------------------------------
        If ArticoloUtilizzato(Trim(Codice.Text)) = True Then

            ' Reached only when ArticoloUtilizzato reports the trimmed code as in use. An unused
            ' article skips straight to the deletion below without the extra prompts.
            MsgBox("Attenzione, l'articolo è stato utilizzato, pertanto non è consigliato cancellarlo definitivamente." & vbCrLf & vbCrLf &
                   "Se lo si vuole rendere obsoleto è consigliato disattivarlo ...", vbExclamation)

            ' vbDefaultButton2 makes No the default button, so pressing Enter cancels rather than
            ' continues.
            If MsgBox("Procedere ugualmente con la cancellazione?", vbQuestion + vbYesNo + vbDefaultButton2) = vbNo Then
                Exit Sub
            End If

            ' ------------------------
            ' richiedi la conferma
            ' ------------------------
            MyTestoPerControllo = InputBox("Per confermare l'operazione di cancellazione definitiva dell'articolo digitare ""CONFERMO"" nel campo sottostante:", "Conferma")

            ' An empty reply, which is what InputBox returns on Cancel or a blank box, goes to the
            ' "not confirmed" message. Any other text must equal the confirmation word after Trim
            ' and UCase, so " confermo " is accepted while "CONFERM" aborts with a typing-error
            ' message.
            If Not (UCase(Trim(MyTestoPerControllo)) = "") Then

                If Not (UCase(Trim(MyTestoPerControllo)) = "CONFERMO") Then
                    MsgBox("Errore di digitazione, operazione annullata!", vbExclamation)
                    Exit Sub
                End If

            Else

                MsgBox("Cancellazione dell'articolo non confermata!", vbExclamation)
                Exit Sub

            End If

        End If


        ' ----------------------
        ' cancella l'indice
        ' ----------------------
        MyComando = ""

        ' The wait cursor and Semaforo("Rosso") are set before the statements run and are reverted
        ' further down with Semaforo("Verde") and the default cursor.
        Me.Cursor = Cursors.WaitCursor
        Semaforo("Rosso")

        ' Each statement is keyed on the trimmed Codice passed through ConvertiInStringa and is
        ' appended with a trailing semicolon. This lets every dependent-table delete go to the
        ' server in the single ExecuteNonQuery below.
        g_Comando = "DELETE from TabellaArticoli where " & "Codice = '" & ConvertiInStringa(Trim(Codice.Text)) & "'"
        MyComando = MyComando & g_Comando & ";"

        g_Comando = "DELETE from TabellaMovimentiArticoli where " & "Codice = '" & ConvertiInStringa(Trim(Codice.Text)) & "'"
        MyComando = MyComando & g_Comando & ";"

        ' Bill-of-materials rows are removed whether the article appears as a component
        ' (CodiceArticolo) or as the composite itself (CodiceArticoloComposto).
        g_Comando = "DELETE from TabellaDistintaBase where " & "CodiceArticolo = '" & ConvertiInStringa(Trim(Codice.Text)) &
                                                               "' or CodiceArticoloComposto = '" & ConvertiInStringa(Trim(Codice.Text)) & "'"
        MyComando = MyComando & g_Comando & ";"

        g_Comando = "DELETE from TabellaFornitoriArticoli where " & "CodiceArticoloAssociato = '" & ConvertiInStringa(Trim(Codice.Text)) & "'"
        MyComando = MyComando & g_Comando & ";"

        g_Comando = "DELETE from TabellaLotti where " & "CodiceArticoloAssociato = '" & ConvertiInStringa(Trim(Codice.Text)) & "'"
        MyComando = MyComando & g_Comando & ";"

        g_Comando = "DELETE from TabellaCodiciFatturaPA WHERE CodiceArticoloAssociato = '" & ConvertiInStringa(Trim(Codice.Text)) & "'"
        MyComando = MyComando & g_Comando & ";"

        ' Document rows in TabellaRighe are kept. Only their Articolo column is set to 0, so
        ' existing lines that carried this code remain but no longer count as article rows.
        g_Comando = "UPDATE TabellaRighe SET Articolo = 0 WHERE Codice = '" & ConvertiInStringa(Trim(Codice.Text)) & "' "
        MyComando = MyComando & g_Comando & ";"


        ' The string returned by StringaScriviValoreAggiornamentoDB("Articoli", False) is appended
        ' after the last semicolon, so it runs in the same batch as the deletes.
        sSql.CommandText = MyComando & StringaScriviValoreAggiornamentoDB("Articoli", False)
        sSql.Connection = ConnessioneDB
        sSql.ExecuteNonQuery()
        sSql.Dispose()


        ' ----------------------
        ' cancella l'allegato/i
        ' ----------------------
        g_Comando = "DELETE from TabellaAllegati where " & "IndiceAssociato = " & Val(Indice.Text()) & " and Tipo = 'Articoli';"
        ' Attachments and images are matched by the numeric Indice together with a Tipo tag, not
        ' by the article code. Both statements are joined with semicolons, like the batch above.
        g_Comando = g_Comando & "DELETE from TabellaImmagini where " & "IndiceAssociato = " & Val(Indice.Text()) & " and Tipo = 'ImmagineArticolo'; "


        sSql.CommandText = g_Comando
        ' These tables are reached through ConnessioneDB_FILE rather than ConnessioneDB, which is
        ' why they need their own command execution instead of joining the earlier batch.
        sSql.Connection = ConnessioneDB_FILE
        sSql.ExecuteNonQuery()
        sSql.Dispose()

        ' The shared helper datasets are reloaded after both executions, so later lookups no
        ' longer see the deleted article.
        CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
        CaricaDatasetGenericoDiAppoggio("TabellaArticoli")


        Semaforo("Verde")

        If g_DisabilitaLogOperazioni = False Then
            ' The log text reads Codice and Descrizione from the form, so it must run before
            ' NuovoArticolo_Click resets the form below.
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione scheda articolo (" & Codice.Text & " - " & Descrizione.Text & ")", False)
        End If

        ' The handler is called directly, with an empty string as sender and the form's
        ' AcceptButton as the event-args argument.
        NuovoArticolo_Click("", AcceptButton)
        ' These flags are only set here. The sub-stock summary and the warehouse form pick them up
        ' on their own Activated events.
        F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True

        ' Modificato is cleared after the reset call. Any TextChanged handler fired while the form
        ' was reset would otherwise leave the form marked as edited.
        Modificato = False
        g_RigaSelezionataMagazzino = 0
        ArticoloCancellato = True

        g_AggiornaF_MagazzinoInActivated = True

        Me.Cursor = Cursors.Default

        ' The closing dialog is shown modally, once all database work and state resets are
        ' finished.
        F_MsgBox.ShowDialog()

    End Sub

    ''' <summary>
    ''' A typed period (character code 46) is swapped for a comma (code 44) before the box receives
    ''' it. For example, keying 12.5 shows 12,5, which keeps the decimal separator consistent with
    ''' comma-based number parsing.
    ''' </summary>
    Private Sub PrezzoAcquisto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PrezzoAcquisto.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same period-to-comma swap as PrezzoAcquisto_KeyPress, applied to the first sale price box.
    ''' </summary>
    Private Sub PrezzoVendita1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PrezzoVendita1.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same period-to-comma swap, for the second sale price box.
    ''' </summary>
    Private Sub PrezzoVendita2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PrezzoVendita2.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same period-to-comma swap, for the third sale price box.
    ''' </summary>
    Private Sub PrezzoVendita3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PrezzoVendita3.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same period-to-comma swap, for the fourth sale price box.
    ''' </summary>
    Private Sub PrezzoVendita4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PrezzoVendita4.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same period-to-comma swap, for the fifth sale price box.
    ''' </summary>
    Private Sub PrezzoVendita5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PrezzoVendita5.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same swap for the purchase discount/markup box, whose value ApplicaScontoAcquisto_Click
    ''' parses as a percentage.
    ''' </summary>
    Private Sub ScontoRicaricoAcquisto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ScontoRicaricoAcquisto.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same swap, for the first sale markup box.
    ''' </summary>
    Private Sub RicaricoVendita1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RicaricoVendita1.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same swap, for the second sale markup box.
    ''' </summary>
    Private Sub RicaricoVendita2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RicaricoVendita2.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same swap, for the third sale markup box.
    ''' </summary>
    Private Sub RicaricoVendita3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RicaricoVendita3.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same swap, for the fourth sale markup box.
    ''' </summary>
    Private Sub RicaricoVendita4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RicaricoVendita4.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Same swap, for the fifth sale markup box.
    ''' </summary>
    Private Sub RicaricoVendita5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RicaricoVendita5.KeyPress

        Dim MyAscii As Short

        MyAscii = Asc(e.KeyChar)

        If MyAscii = 46 Then
            e.KeyChar = Chr(44)
        End If

    End Sub

    ''' <summary>
    ''' Any text change sets the flag, including changes made in code such as the restores in
    ''' DuplicaArticolo_Click. Only a text change that alters the value raises the event.
    ''' </summary>
    Private Sub CodiceIva_TextChanged(sender As Object, e As EventArgs) Handles CodiceIva.TextChanged

        ' ----------------------------------------------------------------
        ' Controllo delle variazioni sui campi/caselle di testo/liste ecc.
        ' ----------------------------------------------------------------
        Modificato = True

    End Sub

    ''' <summary>
    ''' Same unsaved-edit flag, raised by the VAT value box.
    ''' </summary>
    Private Sub ValoreIva_TextChanged(sender As Object, e As EventArgs) Handles ValoreIva.TextChanged

        ' ----------------------------------------------------------------
        ' Controllo delle variazioni sui campi/caselle di testo/liste ecc.
        ' ----------------------------------------------------------------
        Modificato = True

    End Sub

    ''' <summary>
    ''' Same unsaved-edit flag, raised by the unit-of-measure box.
    ''' </summary>
    Private Sub UM_TextChanged(sender As Object, e As EventArgs) Handles UM.TextChanged

        ' ----------------------------------------------------------------
        ' Controllo delle variazioni sui campi/caselle di testo/liste ecc.
        ' ----------------------------------------------------------------
        Modificato = True

    End Sub

    ''' <summary>
    ''' Same unsaved-edit flag, raised by the notes box.
    ''' </summary>
    Private Sub Note_TextChanged(sender As Object, e As EventArgs) Handles Note.TextChanged

        ' ----------------------------------------------------------------
        ' Controllo delle variazioni sui campi/caselle di testo/liste ecc.
        ' ----------------------------------------------------------------
        Modificato = True

    End Sub

    ''' <summary>
    ''' Duplication works as snapshot, clear, restore. Every visible value is copied into locals,
    ''' PulisciCampi empties the form, and then the locals are written back. Codice and Indice are
    ''' not among the saved values, so whatever PulisciCampi leaves in them stays, and the result
    ''' awaits a new code before saving.
    ''' </summary>
    Private Sub DuplicaArticolo_Click(sender As Object, e As EventArgs) Handles DuplicaArticolo.Click

        ' -----------------------------------------------------
        ' sposta i dati dal record corrente al record
        ' duplicato e apre quest'ultimo in modalità
        ' inserimento in attesa di essere salvato
        ' -----------------------------------------------------
        Dim ArticoloNormaleCheck As Boolean
        Dim ArticoloCompostoCheck As Boolean
        Dim ArticoloCompostoProduzioneCheck As Boolean
        Dim ArticoloCompostoKitCheck As Boolean


        Dim MyDescrizione As String
        Dim MyPrezzoAcquisto As String
        Dim MyPrezzoVendita1 As String
        Dim MyPrezzoVendita2 As String
        Dim MyPrezzoVendita3 As String
        Dim MyPrezzoVendita4 As String
        Dim MyPrezzoVendita5 As String
        Dim MyNote As String
        Dim MyCodiceIva As String
        Dim MyUM As String

        Dim MyCampo1 As String
        Dim MyCampo2 As String
        Dim MyCampo3 As String
        Dim MyCampo4 As String
        Dim MyCampo5 As String

        Dim MyRicaricoVendita1 As String
        Dim MyRicaricoVendita2 As String
        Dim MyRicaricoVendita3 As String
        Dim MyRicaricoVendita4 As String
        Dim MyRicaricoVendita5 As String


        Dim MyScontoAcquistoTEXT As String
        Dim MyScontoVendita1TEXT As String
        Dim MyScontoVendita2TEXT As String
        Dim MyScontoVendita3TEXT As String
        Dim MyScontoVendita4TEXT As String
        Dim MyScontoVendita5TEXT As String

        Dim MySconto1Acquisto As String
        Dim MySconto2Acquisto As String
        Dim MySconto1Vendita1 As String
        Dim MySconto2Vendita1 As String
        Dim MySconto1Vendita2 As String
        Dim MySconto2Vendita2 As String
        Dim MySconto1Vendita3 As String
        Dim MySconto2Vendita3 As String
        Dim MySconto1Vendita4 As String
        Dim MySconto2Vendita4 As String
        Dim MySconto1Vendita5 As String
        Dim MySconto2Vendita5 As String

        Dim MyPrezzoAcquistoIvaInclusa As String
        Dim MyPrezzoVendita1IvaInclusa As String
        Dim MyPrezzoVendita2IvaInclusa As String
        Dim MyPrezzoVendita3IvaInclusa As String
        Dim MyPrezzoVendita4IvaInclusa As String
        Dim MyPrezzoVendita5IvaInclusa As String

        Dim MyScortaMinima As String
        Dim MyQuantitaRiordino As String


        ' --------------------------------
        ' controlli preliminari
        ' --------------------------------
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        ' ------------------------------
        ' solo se è composto chiede
        ' ------------------------------
        If ArticoloComposto.Checked = True Then

            ' The component question is asked only for a composite article, and only when
            ' EsistenzaCodiceArticolo("", False) returns True. In every other case the two globals
            ' below are left as they were.
            If EsistenzaCodiceArticolo("", False) Then

                If MsgBox("Duplicare anche i componenti dell'articolo composto?", vbQuestion + vbYesNo) = vbYes Then

                    ' The source Indice is captured here, before PulisciCampi runs, because after
                    ' the clear the form no longer holds the original record's index.
                    g_DuplicaAncheComponentiArticoloComposto = True
                    g_IndiceArticoloCompostoDaCuiCopiareComponenti = Val(Indice.Text)


                Else
                    ' Answering No sets the flag to False and the source index to 0, so a value
                    ' from an earlier duplication is not carried forward.
                    g_DuplicaAncheComponentiArticoloComposto = False
                    g_IndiceArticoloCompostoDaCuiCopiareComponenti = 0

                End If
            End If

        End If


        ' ---------------------------------
        ' carica variabili di appoggio
        ' ---------------------------------
        ArticoloNormaleCheck = Articolo.Checked
        ' The type check states are snapshotted together with the text values, since PulisciCampi
        ' resets the controls they are read from.
        ArticoloCompostoCheck = ArticoloComposto.Checked
        ArticoloCompostoKitCheck = ArticoloCompostoKit.Checked
        ArticoloCompostoProduzioneCheck = ArticoloCompostoProduzione.Checked

        ' All reads must happen before PulisciCampi. Reading afterwards would copy the cleared
        ' values instead of the original article's.
        MyDescrizione = Descrizione.Text
        MyPrezzoAcquisto = PrezzoAcquisto.Text
        MyPrezzoVendita1 = PrezzoVendita1.Text
        MyPrezzoVendita2 = PrezzoVendita2.Text
        MyPrezzoVendita3 = PrezzoVendita3.Text
        MyPrezzoVendita4 = PrezzoVendita4.Text
        MyPrezzoVendita5 = PrezzoVendita5.Text
        MyNote = Note.Text
        MyCodiceIva = CodiceIva.Text
        MyUM = UM.Text

        MyCampo1 = Campo1.Text
        MyCampo2 = Campo2.Text
        MyCampo3 = Campo3.Text
        MyCampo4 = Campo4.Text
        MyCampo5 = Campo5.Text

        MyRicaricoVendita1 = RicaricoVendita1.Text
        MyRicaricoVendita2 = RicaricoVendita2.Text
        MyRicaricoVendita3 = RicaricoVendita3.Text
        MyRicaricoVendita4 = RicaricoVendita4.Text
        MyRicaricoVendita5 = RicaricoVendita5.Text

        MyScontoAcquistoTEXT = ScontoAcquistoTEXT.Text
        MyScontoVendita1TEXT = ScontoVendita1TEXT.Text
        MyScontoVendita2TEXT = ScontoVendita2TEXT.Text
        MyScontoVendita3TEXT = ScontoVendita3TEXT.Text
        MyScontoVendita4TEXT = ScontoVendita4TEXT.Text
        MyScontoVendita5TEXT = ScontoVendita5TEXT.Text

        MySconto1Acquisto = Sconto1Acquisto.Text
        MySconto2Acquisto = Sconto2Acquisto.Text
        MySconto1Vendita1 = Sconto1Vendita1.Text
        MySconto2Vendita1 = Sconto2Vendita1.Text
        MySconto1Vendita2 = Sconto1Vendita2.Text
        MySconto2Vendita2 = Sconto2Vendita2.Text
        MySconto1Vendita3 = Sconto1Vendita3.Text
        MySconto2Vendita3 = Sconto2Vendita3.Text
        MySconto1Vendita4 = Sconto1Vendita4.Text
        MySconto2Vendita4 = Sconto2Vendita4.Text
        MySconto1Vendita5 = Sconto1Vendita5.Text
        MySconto2Vendita5 = Sconto2Vendita5.Text

        MyPrezzoAcquistoIvaInclusa = PrezzoAcquistoIvaInclusa.Text
        MyPrezzoVendita1IvaInclusa = PrezzoVendita1IvaInclusa.Text
        MyPrezzoVendita2IvaInclusa = PrezzoVendita2IvaInclusa.Text
        MyPrezzoVendita3IvaInclusa = PrezzoVendita3IvaInclusa.Text
        MyPrezzoVendita4IvaInclusa = PrezzoVendita4IvaInclusa.Text
        MyPrezzoVendita5IvaInclusa = PrezzoVendita5IvaInclusa.Text

        MyScortaMinima = ScortaMinima.Text
        MyQuantitaRiordino = QuantitaRiordino.Text


        ' -------------------------------
        ' cancella tutti i dati nel form
        ' -------------------------------
        PulisciCampi()


        ' ----------------------------------
        ' carica nel form le variabili
        ' di appoggio precedentemente
        ' compilate
        ' ----------------------------------
        Articolo.Checked = ArticoloNormaleCheck
        ArticoloComposto.Checked = ArticoloCompostoCheck
        ArticoloCompostoKit.Checked = ArticoloCompostoKitCheck
        ArticoloCompostoProduzione.Checked = ArticoloCompostoProduzioneCheck

        ' Restoring text raises the TextChanged handlers of Note, CodiceIva, UM and Campo1–Campo5
        ' whenever the value differs from what PulisciCampi left. This marks the duplicate as
        ' modified.
        Descrizione.Text = MyDescrizione
        PrezzoAcquisto.Text = MyPrezzoAcquisto
        PrezzoVendita1.Text = MyPrezzoVendita1
        PrezzoVendita2.Text = MyPrezzoVendita2
        PrezzoVendita3.Text = MyPrezzoVendita3
        PrezzoVendita4.Text = MyPrezzoVendita4
        PrezzoVendita5.Text = MyPrezzoVendita5
        Note.Text = MyNote
        CodiceIva.Text = MyCodiceIva
        UM.Text = MyUM

        Campo1.Text = MyCampo1
        Campo2.Text = MyCampo2
        Campo3.Text = MyCampo3
        Campo4.Text = MyCampo4
        Campo5.Text = MyCampo5

        RicaricoVendita1.Text = MyRicaricoVendita1
        RicaricoVendita2.Text = MyRicaricoVendita2
        RicaricoVendita3.Text = MyRicaricoVendita3
        RicaricoVendita4.Text = MyRicaricoVendita4
        RicaricoVendita5.Text = MyRicaricoVendita5

        ScontoAcquistoTEXT.Text = MyScontoAcquistoTEXT
        ScontoVendita1TEXT.Text = MyScontoVendita1TEXT
        ScontoVendita2TEXT.Text = MyScontoVendita2TEXT
        ScontoVendita3TEXT.Text = MyScontoVendita3TEXT
        ScontoVendita4TEXT.Text = MyScontoVendita4TEXT
        ScontoVendita5TEXT.Text = MyScontoVendita5TEXT

        Sconto1Acquisto.Text = MySconto1Acquisto
        Sconto2Acquisto.Text = MySconto2Acquisto
        Sconto1Vendita1.Text = MySconto1Vendita1
        Sconto2Vendita1.Text = MySconto2Vendita1
        Sconto1Vendita2.Text = MySconto1Vendita2
        Sconto2Vendita2.Text = MySconto2Vendita2
        Sconto1Vendita3.Text = MySconto1Vendita3
        Sconto2Vendita3.Text = MySconto2Vendita3
        Sconto1Vendita4.Text = MySconto1Vendita4
        Sconto2Vendita4.Text = MySconto2Vendita4
        Sconto1Vendita5.Text = MySconto1Vendita5
        Sconto2Vendita5.Text = MySconto2Vendita5

        ' The VAT-inclusive prices are copied back as stored text rather than recomputed, so they
        ' match the source article exactly.
        PrezzoAcquistoIvaInclusa.Text = MyPrezzoAcquistoIvaInclusa
        PrezzoVendita1IvaInclusa.Text = MyPrezzoVendita1IvaInclusa
        PrezzoVendita2IvaInclusa.Text = MyPrezzoVendita2IvaInclusa
        PrezzoVendita3IvaInclusa.Text = MyPrezzoVendita3IvaInclusa
        PrezzoVendita4IvaInclusa.Text = MyPrezzoVendita4IvaInclusa
        PrezzoVendita5IvaInclusa.Text = MyPrezzoVendita5IvaInclusa

        ScortaMinima.Text = MyScortaMinima
        QuantitaRiordino.Text = MyQuantitaRiordino

        ' Focus goes to Codice, the main field the duplicate does not inherit.
        Codice.Focus()


    End Sub

    ''' <summary>
    ''' Renames the first custom field label through the shared F_Password dialog, with masking off.
    ''' On Error Resume Next lets any failing statement be skipped, so the handler continues through
    ''' to CaricaNomiCampi.
    ''' </summary>
    Private Sub LabelCampo1_Click(sender As Object, e As EventArgs) Handles LabelCampo1.Click

        On Error Resume Next

        ' --------------------------
        ' ridenominazione label
        ' --------------------------
        F_Password.Titolo.Text = "Nome campo 1:"
        ' Mid drops the label's last character, the colon, so "Colore:" is offered as "Colore".
        ' The colon is added back when the new name is stored.
        F_Password.ValoreProposto.Text = Mid(LabelCampo1.Text, 1, Len(LabelCampo1.Text) - 1) 'leva i due punti
        F_Password.AbilitaPasswordChar.Checked = False
        ' The dialog returns its value through the global g_PasswordValore rather than through a
        ' return value.
        F_Password.ShowDialog()


        ' A blank or whitespace-only entry leaves the label and the stored names unchanged.
        If Trim(g_PasswordValore) <> "" Then

            ' Only a name not already used by another label in the group is applied.
            ' SalvaNomeCampo then writes all four label texts, not just this one.
            If ControllaNomeCampi(g_PasswordValore, "LabelCampo1") = True Then
                LabelCampo1.Text = g_PasswordValore & ":"
                SalvaNomeCampo()

            End If

        End If

        ' Runs on every path, including a rejected or empty name, so the labels are reloaded
        ' whatever the outcome.
        CaricaNomiCampi()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Same rename flow as LabelCampo1_Click, for the second label.
    ''' </summary>
    Private Sub LabelCampo2_Click(sender As Object, e As EventArgs) Handles LabelCampo2.Click

        On Error Resume Next
        ' --------------------------
        ' ridenominazione label
        ' --------------------------
        F_Password.Titolo.Text = "Nome campo 2:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo2.Text, 1, Len(LabelCampo2.Text) - 1) 'leva i due punti
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()


        If Trim(g_PasswordValore) <> "" Then

            If ControllaNomeCampi(g_PasswordValore, "LabelCampo2") = True Then
                LabelCampo2.Text = g_PasswordValore & ":"
                SalvaNomeCampo()

            End If

        End If

        CaricaNomiCampi()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Same rename flow, for the third label.
    ''' </summary>
    Private Sub LabelCampo3_Click(sender As Object, e As EventArgs) Handles LabelCampo3.Click

        On Error Resume Next
        ' --------------------------
        ' ridenominazione label
        ' --------------------------
        F_Password.Titolo.Text = "Nome campo 3:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo3.Text, 1, Len(LabelCampo3.Text) - 1) 'leva i due punti
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()


        If Trim(g_PasswordValore) <> "" Then

            If ControllaNomeCampi(g_PasswordValore, "LabelCampo3") = True Then
                LabelCampo3.Text = g_PasswordValore & ":"
                SalvaNomeCampo()

            End If

        End If

        CaricaNomiCampi()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Same rename flow, for the fourth label. Only labels 1–4 have rename handlers here, matching
    ''' the four columns SalvaNomeCampo writes.
    ''' </summary>
    Private Sub LabelCampo4_Click(sender As Object, e As EventArgs) Handles LabelCampo4.Click

        On Error Resume Next
        ' --------------------------
        ' ridenominazione label
        ' --------------------------
        F_Password.Titolo.Text = "Nome campo 4:"
        F_Password.ValoreProposto.Text = Mid(LabelCampo4.Text, 1, Len(LabelCampo4.Text) - 1) 'leva i due punti
        F_Password.AbilitaPasswordChar.Checked = False
        F_Password.ShowDialog()


        If Trim(g_PasswordValore) <> "" Then

            If ControllaNomeCampi(g_PasswordValore, "LabelCampo4") = True Then
                LabelCampo4.Text = g_PasswordValore & ":"
                SalvaNomeCampo()

            End If

        End If

        CaricaNomiCampi()

        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' Writes the current texts of LabelCampo1–LabelCampo4, colons included, to
    ''' TabellaConfigurazioni. If any row has Indice &gt; 0 the UPDATE is used, otherwise a new row
    ''' is inserted.
    ''' </summary>
    Public Sub SalvaNomeCampo()

        ' -------------------------------------------------
        ' salva il nome dei del campo
        ' -------------------------------------------------
        Dim sSql As New MySqlCommand


        ' ------------------------------------------
        ' controllo la presenza del record
        ' ------------------------------------------
        g_Comando = "Select Indice from " & "TabellaConfigurazioni" & " where indice > 0 "

        sSql.CommandText = g_Comando
        sSql.Connection = ConnessioneDB
        ' The reader only answers whether any matching row exists. No values are read from it.
        Dim MyTAVR As MySqlDataReader = sSql.ExecuteReader

        If MyTAVR.HasRows = True Then

            ' The UPDATE has no WHERE clause, so it sets the four name columns on every row in the
            ' table.
            g_Comando = "UPDATE TabellaConfigurazioni SET "
            ' --------------------
            ' imposta i campi
            ' --------------------
            g_Comando = g_Comando & "NomeCampo1Articoli = '" & ConvertiInStringa(LabelCampo1.Text) & "', "
            g_Comando = g_Comando & "NomeCampo2Articoli = '" & ConvertiInStringa(LabelCampo2.Text) & "', "
            g_Comando = g_Comando & "NomeCampo3Articoli = '" & ConvertiInStringa(LabelCampo3.Text) & "', "
            g_Comando = g_Comando & "NomeCampo4Articoli = '" & ConvertiInStringa(LabelCampo4.Text) & "'"

        Else

            ' The insert supplies only the four name columns. Every other column gets whatever the
            ' table defines for omitted values.
            g_Comando = "INSERT INTO TabellaConfigurazioni " &
                        "(NomeCampo1Articoli, NomeCampo2Articoli, NomeCampo3Articoli, NomeCampo4Articoli)"


            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(LabelCampo1.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(LabelCampo2.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(LabelCampo3.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(LabelCampo4.Text) & "'"
            g_Comando = g_Comando & ")"

        End If


        ' The reader is closed before the same command runs again on ConnessioneDB, because a
        ' MySQL connection cannot execute a new command while a reader on it is still open.
        MyTAVR.Close()
        sSql.CommandText = g_Comando
        sSql.Connection = ConnessioneDB
        sSql.ExecuteNonQuery()
        sSql.Dispose()

    End Sub



    ''' <summary>
    ''' Returns True unless some other Label in GroupBoxCampiRinominabili already shows the proposed
    ''' name. Comparison is case-insensitive and ignores the label's last character, the colon. For
    ''' example, renaming LabelCampo2 to "colore" while LabelCampo1 shows "Colore:" returns False
    ''' after a message.
    ''' </summary>
    Public Function ControllaNomeCampi(ByVal NomeDaAssegnare As String, ByVal NomeOggettoSelezionato As String) As Boolean

        ' -----------------------------------------------------------------
        ' controllo eventuali duplicati
        ' -----------------------------------------------------------------
        Dim Lbl As Object

        ' True is the default. The loop can only switch it to False, so an empty group or a group
        ' with no other labels accepts any name.
        ControllaNomeCampi = True


        For Each Lbl In GroupBoxCampiRinominabili.Controls

            ' Non-label controls are skipped, and so is the label being renamed. Re-entering a
            ' label's own current name therefore passes.
            If Lbl.GetType.Name = "Label" And UCase(Lbl.name) <> UCase(NomeOggettoSelezionato) Then

                If UCase(Mid(Lbl.text, 1, Len(Lbl.text) - 1)) = UCase(NomeDaAssegnare) Then
                    MsgBox("Già esiste un campo con questo nome, impossibile memorizzare!", vbCritical)
                    Return False

                End If

            End If

        Next

    End Function

    Private Sub Campo1_TextChanged(sender As Object, e As EventArgs) Handles Campo1.TextChanged

        ' ----------------------------------------------------------------
        ' Controllo delle variazioni sui campi/caselle di testo ecc.
        ' ----------------------------------------------------------------
        Modificato = True


    End Sub

    Private Sub Campo2_TextChanged(sender As Object, e As EventArgs) Handles Campo2.TextChanged

        ' ----------------------------------------------------------------
        ' Controllo delle variazioni sui campi/caselle di testo ecc.
        ' ----------------------------------------------------------------
        Modificato = True

    End Sub

    Private Sub Campo3_TextChanged(sender As Object, e As EventArgs) Handles Campo3.TextChanged

        ' ----------------------------------------------------------------
        ' Controllo delle variazioni sui campi/caselle di testo ecc.
        ' ----------------------------------------------------------------
        Modificato = True

    End Sub

    Private Sub Campo4_TextChanged(sender As Object, e As EventArgs) Handles Campo4.TextChanged

        ' ----------------------------------------------------------------
        ' Controllo delle variazioni sui campi/caselle di testo ecc.
        ' ----------------------------------------------------------------
        Modificato = True

    End Sub

    Private Sub Campo5_TextChanged(sender As Object, e As EventArgs) Handles Campo5.TextChanged

        ' ----------------------------------------------------------------
        ' Controllo delle variazioni sui campi/caselle di testo ecc.
        ' ----------------------------------------------------------------
        Modificato = True

    End Sub

    ''' <summary>
    ''' Each price whose Predefinito option is checked is reduced by the percentage in
    ''' ScontoRicaricoAcquisto, and the purchase prices are then recalculated. For example, 200 with
    ''' 10 gives 200 − 200/100×10 = 180, formatted to g_DecimaliPrezzo decimals.
    ''' </summary>
    Private Sub ApplicaScontoAcquisto_Click(sender As Object, e As EventArgs) Handles ApplicaScontoAcquisto.Click

        ' ------------------------------
        ' applica lo sconto acquisto
        ' sui due prezzi di acquisto
        ' ------------------------------

        If ConvertiInNumero(ScontoRicaricoAcquisto.Text) = 0 Then
            ' A zero discount would leave the prices unchanged, so nothing is done. This also
            ' makes a second click harmless, because the discount field is cleared at the end.
            Exit Sub
        End If


        If PredefinitoAcquisto.Checked = True Then
            ' The net purchase price is discounted only when PredefinitoAcquisto is checked.
            PrezzoAcquisto.Text = FormatNumber(ConvertiInNumero(PrezzoAcquisto.Text) - ConvertiInNumero(PrezzoAcquisto.Text) / 100 * ConvertiInNumero(ScontoRicaricoAcquisto.Text), g_DecimaliPrezzo)
        End If

        If PredefinitoAcquistoIvato.Checked = True Then
            ' The VAT-inclusive purchase price is discounted independently, only when
            ' PredefinitoAcquistoIvato is checked. It is not derived from the net price here.
            PrezzoAcquistoIvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) - ConvertiInNumero(PrezzoAcquistoIvaInclusa.Text) / 100 * ConvertiInNumero(ScontoRicaricoAcquisto.Text), g_DecimaliPrezzo)
        End If


        ' ---------------------
        ' Ricalcola i prezzi
        ' ---------------------
        CalcolaPrezzoAcquisto()

        ' -------------------------------------
        ' cancella la voce dello sconto
        ' -------------------------------------
        ScontoRicaricoAcquisto.Text = ""

    End Sub


End Class
