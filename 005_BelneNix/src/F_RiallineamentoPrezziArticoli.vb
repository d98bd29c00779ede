' Recalculates the prices of every article in the warehouse in one of two modes, chosen with the
' RiallineaPrezzi and RiallineaListini options. In the first mode each article keeps its own
' default setting, and AllineaPrezziPerCloud does the work. In the second mode the six purchase
' and sale list selections are passed to AllineaListiniPerCloud and then saved as the defaults in
' TabellaConfigurazioni. Changing a mode or a default selection re-enables the run button, and
' CaricaImmaginiPrezziPredefiniti keeps the marker images and labels in step with the selections.
' During a run BloccaSbloccaCampi locks the inputs, and afterwards the form refreshes the article
' count, the article card if it is open, and the start form.
Imports MySql.Data.MySqlClient

Public Class F_RiallineamentoPrezziArticoli

    ' ****************************************************
    ' *** Riallinea tutti i prezzi dei listini articoli ***
    ' ****************************************************
    '
    Private Sub ReimpostaATuttiGliArticoli_Click(sender As System.Object, e As System.EventArgs) Handles ReimpostaATuttiGliArticoli.Click

        ' cm is used only in the RiallineaListini branch, where it runs the configuration update.
        Dim cm As New MySqlCommand
        Dim QRY As String

        ' With a read-only licence the warning is shown and the method leaves before any
        ' confirmation, lock or write, so the form and the data stay untouched.
        If g_TipoLicenza = "SollerixRead" Then

            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        ' *** Riallinea i prezzi di concerto con l'impostazione predefinita di ogni articolo ***
        '
        If RiallineaPrezzi.Checked = True Then

            ' No is the default button (DefaultButton2), and answering No exits before the fields
            ' are locked, so nothing changes and the button stays enabled; only Yes goes on to the
            ' recalculation.
            If MsgBox("ATTENZIONE COMANDO IRREVERSIBILE!" & vbLf & vbCr & "Ricalcolare i prezzi (in base alle impostazioni di ogni articolo) di tutti gli articoli del magazzino?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = vbNo Then Exit Sub

            BloccaSbloccaCampi("Blocca") ' *** Blocca i campi per evitare che vengano modificati ***

            ' The disabled button and the wait cursor stay in place through the recalculation; the
            ' common steps after both branches restore the cursor but leave the button disabled.
            ReimpostaATuttiGliArticoli.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            ' *** Ricalcola i prezzi ***
            '
            AllineaPrezziPerCloud()

        End If

        ' *** Riallinea i prezzi di concerto con l'impostazione selezionata e assegna la nuova impostazione ***
        '
        If RiallineaListini.Checked = True Then

            ' This is the same confirmation as in the first mode. Here the checked state of each
            ' non-Ivato option is what drives both the recalculation and the configuration saved
            ' below.
            If MsgBox("ATTENZIONE COMANDO IRREVERSIBILE!" & vbLf & vbCr & "Ricalcolare i prezzi (in base alle selezioni effettuate) di tutti gli articoli del magazzino?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = vbNo Then Exit Sub

            BloccaSbloccaCampi("Blocca") ' *** Blocca i campi per evitare che vengano modificati ***

            ReimpostaATuttiGliArticoli.Enabled = False
            Me.Cursor = Cursors.WaitCursor

            ' *** Ricalcola i prezzi ***
            '
            AllineaListiniPerCloud(PredefinitoAcquisto.Checked, PredefinitoVendita1.Checked, PredefinitoVendita2.Checked, PredefinitoVendita3.Checked, PredefinitoVendita4.Checked, PredefinitoVendita5.Checked)


            ' *** In configurazione salva solo l'ultimo tipo di listino abbinato a tutti gli articoli ***
            '
            QRY = "UPDATE TabellaConfigurazioni SET "

            ' Each list writes a complementary pair of flags derived only from the non-Ivato
            ' option. For example, PredefinitoVendita2 unchecked gives "PredefinitoVendita2 = 0,
            ' PredefinitoVendita2Ivato = 1", so the stored row holds exactly one flag set to 1 for
            ' each list.
            If PredefinitoAcquisto.Checked = True Then
                QRY = QRY & "PredefinitoAcquisto = 1, PredefinitoAcquistoIvato = 0, "
            Else
                QRY = QRY & "PredefinitoAcquisto = 0, PredefinitoAcquistoIvato = 1, "
            End If

            If PredefinitoVendita1.Checked = True Then
                QRY = QRY & "PredefinitoVendita1 = 1, PredefinitoVendita1Ivato = 0, "
            Else
                QRY = QRY & "PredefinitoVendita1 = 0, PredefinitoVendita1Ivato = 1, "
            End If

            If PredefinitoVendita2.Checked = True Then
                QRY = QRY & "PredefinitoVendita2 = 1, PredefinitoVendita2Ivato = 0, "
            Else
                QRY = QRY & "PredefinitoVendita2 = 0, PredefinitoVendita2Ivato = 1, "
            End If

            If PredefinitoVendita3.Checked = True Then
                QRY = QRY & "PredefinitoVendita3 = 1, PredefinitoVendita3Ivato = 0, "
            Else
                QRY = QRY & "PredefinitoVendita3 = 0, PredefinitoVendita3Ivato = 1, "
            End If

            If PredefinitoVendita4.Checked = True Then
                QRY = QRY & "PredefinitoVendita4 = 1, PredefinitoVendita4Ivato = 0, "
            Else
                QRY = QRY & "PredefinitoVendita4 = 0, PredefinitoVendita4Ivato = 1, "
            End If

            ' The fifth pair has no trailing comma because the WHERE clause follows directly; a
            ' column added after it would need a comma here.
            If PredefinitoVendita5.Checked = True Then
                QRY = QRY & "PredefinitoVendita5 = 1, PredefinitoVendita5Ivato = 0 "
            Else
                QRY = QRY & "PredefinitoVendita5 = 0, PredefinitoVendita5Ivato = 1 "
            End If

            ' Only the configuration row with Indice 1 is changed, and the statement is built from
            ' fixed fragments only.
            QRY = QRY & "Where Indice = 1 "

            cm.CommandText = QRY
            ' ExecuteNonQuery needs the connection to be open already, and nothing in this method
            ' opens it.
            cm.Connection = ConnessioneDB

            ' If this throws, the steps below never run, so the fields stay locked, the cursor
            ' stays on wait and the button stays disabled.
            cm.ExecuteNonQuery()

            cm.Dispose()

        End If

        ' *** Aggiorna tabella di registro articoli ***
        '
        StringaScriviValoreAggiornamentoDB("Articoli", True)

        ' The steps from the registry update down run after either branch, and also when neither
        ' mode is checked, in which case no price is recalculated. Unlocking re-enables both mode
        ' options and all six group boxes whichever mode was run.
        BloccaSbloccaCampi("Sblocca") ' *** Sblocca i campi ***

        ' *** Scrive sul Log l'aggiornamento ***
        '
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Riallineamento prezzi articoli", False)

        ' The cursor is restored only here, after the log entry, so it covers the registry update
        ' and the unlock as well.
        Me.Cursor = Cursors.Default

        ' Aggiorna il numero di articoli totali in funzione della modifica effettuata
        '
        LabelArticoli.Text = "Articoli totali: " & NumeroArticoli("Tutti")

        ' Azzera la progressBar
        '
        ProgressBar1.Value = 0

        ' This is written only after the recalculation and the follow-up steps above, so the
        ' variable reads NO once a realignment has gone through.
        ScriviVarString("EseguireRiallineamentoPrezziArticoli", "NO")

        ' Controlla se ci sono finestre aperte con i dati anagrafici articoli e aggiorna se aperta
        '
        If F_SchedaArticolo.Visible = True Then
            ' Val turns empty or non-numeric text into 0, so the open card reloads only when it
            ' shows a saved article, and then it picks up the recalculated prices.
            If Val(F_SchedaArticolo.Indice.Text) <> 0 Then F_SchedaArticolo.CaricaArticolo("Codice")
        End If

        ' Disegna le operazioni aperte
        '
        F_PrimoAvvio.DisegnaForm()

        ' Sblocca la form
        '
        Me.Enabled = True

        ' *** Finestra messaggio di aggiornamento completato ***
        '
        F_MsgBox.Show()

        ' The button stays disabled after a run until a mode option or a default selection
        ' changes, since each of those handlers enables it again.
        ReimpostaATuttiGliArticoli.Enabled = False

    End Sub

    ''' <summary>
    ''' Disposing on close means the next opening builds the form again and goes through Load, so
    ''' the options reflect the stored defaults rather than the last selections.
    ''' </summary>
    Private Sub F_RiallineamentoPrezziArticoli_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dispose()

    End Sub

    ''' <summary>
    ''' Load copies the stored default flags into the twelve options. Setting Checked raises
    ''' CheckedChanged only when the value actually changes, and each such event runs
    ''' CaricaImmaginiPrezziPredefiniti, which refreshes images and labels and enables the run
    ''' button.
    ''' </summary>
    Private Sub F_RiallineamentoPrezziArticoli_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ' The form icon is replaced only when a shared icon has been configured.
        If g_IconaFormImposta = True Then Icon = g_IconaForm

        ' Carica il numero di articoli totali
        '
        LabelArticoli.Text = "Articoli totali: " & NumeroArticoli("Tutti")

        ' *** Carica tutti i tipi di listino predefiniti di acquisto e vendita assegnati ai rispettivi articoli ***
        '
        If g_PredefinitoAcquisto = True Then PredefinitoAcquisto.Checked = True Else PredefinitoAcquisto.Checked = False
        If g_PredefinitoAcquistoIvato = True Then PredefinitoAcquistoIvato.Checked = True Else PredefinitoAcquistoIvato.Checked = False

        If g_PredefinitoVendita1 = True Then PredefinitoVendita1.Checked = True Else PredefinitoVendita1.Checked = False
        If g_PredefinitoVendita1Ivato = True Then PredefinitoVendita1Ivato.Checked = True Else PredefinitoVendita1Ivato.Checked = False

        If g_PredefinitoVendita2 = True Then PredefinitoVendita2.Checked = True Else PredefinitoVendita2.Checked = False
        If g_PredefinitoVendita2Ivato = True Then PredefinitoVendita2Ivato.Checked = True Else PredefinitoVendita2Ivato.Checked = False

        If g_PredefinitoVendita3 = True Then PredefinitoVendita3.Checked = True Else PredefinitoVendita3.Checked = False
        If g_PredefinitoVendita3Ivato = True Then PredefinitoVendita3Ivato.Checked = True Else PredefinitoVendita3Ivato.Checked = False

        If g_PredefinitoVendita4 = True Then PredefinitoVendita4.Checked = True Else PredefinitoVendita4.Checked = False
        If g_PredefinitoVendita4Ivato = True Then PredefinitoVendita4Ivato.Checked = True Else PredefinitoVendita4Ivato.Checked = False

        If g_PredefinitoVendita5 = True Then PredefinitoVendita5.Checked = True Else PredefinitoVendita5.Checked = False
        If g_PredefinitoVendita5Ivato = True Then PredefinitoVendita5Ivato.Checked = True Else PredefinitoVendita5Ivato.Checked = False

    End Sub

    Private Sub RiallineaListini_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RiallineaListini.CheckedChanged

        ' When the selection moves from one mode to the other, both handlers may fire, one for the
        ' option being cleared and one for the option being set. ModificaFontCheck reads only the
        ' current states, so running it twice gives the same result.
        ModificaFontCheck()

        ReimpostaATuttiGliArticoli.Enabled = True

    End Sub

    Private Sub RiallineaPrezzi_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RiallineaPrezzi.CheckedChanged

        ModificaFontCheck()

        ReimpostaATuttiGliArticoli.Enabled = True

    End Sub

    ''' <summary>
    ''' Highlights the chosen mode in bold, underlined Arial 10 and sets the group boxes to match.
    ''' They are disabled in the per-article mode, whose recalculation takes nothing from them, and
    ''' enabled in the list mode. With neither option checked nothing changes.
    ''' </summary>
    Sub ModificaFontCheck()

        If RiallineaPrezzi.Checked = True Then

            ' *** Modifica font radioButton ***
            '
            RiallineaPrezzi.Font = New Font("Arial", 10, (FontStyle.Underline Or FontStyle.Bold))
            RiallineaListini.Font = New Font("Arial", 10, FontStyle.Regular)

            ' *** Modifica colore label ***
            '
            LabelRiallineaPrezzi.ForeColor = Color.Maroon

            ' *** Blocca i groupBox ***
            '
            GroupBoxAcquisto.Enabled = False

            GroupBoxVendita1.Enabled = False
            GroupBoxVendita2.Enabled = False
            GroupBoxVendita3.Enabled = False
            GroupBoxVendita4.Enabled = False
            GroupBoxVendita5.Enabled = False

        End If

        If RiallineaListini.Checked = True Then

            ' *** Modifica font radioButton ***
            '
            RiallineaPrezzi.Font = New Font("Arial", 10, FontStyle.Regular)
            RiallineaListini.Font = New Font("Arial", 10, (FontStyle.Underline Or FontStyle.Bold))

            ' *** Modifica colore label ***
            '
            LabelRiallineaPrezzi.ForeColor = Color.FromArgb(64, 64, 64)

            ' *** Sblocca i groupBox ***
            '
            GroupBoxAcquisto.Enabled = True

            GroupBoxVendita1.Enabled = True
            GroupBoxVendita2.Enabled = True
            GroupBoxVendita3.Enabled = True
            GroupBoxVendita4.Enabled = True
            GroupBoxVendita5.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Every default option's CheckedChanged handler and every image click lead to the same
    ''' refresh, so the images, labels and run button stay in step however the choice is made.
    ''' </summary>
    Private Sub PredefinitoAcquisto_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoAcquisto.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    ''' <summary>
    ''' Clicking an image selects its option; that option's CheckedChanged handler then redraws both
    ''' images of the pair and updates the label.
    ''' </summary>
    Private Sub ImmagineImponibileAcquisto_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineImponibileAcquisto.Click

        PredefinitoAcquisto.Checked = True

    End Sub

    Private Sub PredefinitoAcquistoIvato_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoAcquistoIvato.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineIvatoAcquisto_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineIvatoAcquisto.Click

        PredefinitoAcquistoIvato.Checked = True

    End Sub

    Private Sub PredefinitoVendita1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoVendita1.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineImponibileVendita1_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineImponibileVendita1.Click

        PredefinitoVendita1.Checked = True

    End Sub

    Private Sub PredefinitoVendita1Ivato_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoVendita1Ivato.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineIvatoVendita1_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineIvatoVendita1.Click

        PredefinitoVendita1Ivato.Checked = True

    End Sub

    Private Sub PredefinitoVendita2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoVendita2.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineImponibileVendita2_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineImponibileVendita2.Click

        PredefinitoVendita2.Checked = True

    End Sub

    Private Sub PredefinitoVendita2Ivato_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoVendita2Ivato.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineIvatoVendita2_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineIvatoVendita2.Click

        PredefinitoVendita2Ivato.Checked = True

    End Sub

    Private Sub PredefinitoVendita3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoVendita3.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineImponibileVendita3_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineImponibileVendita3.Click

        PredefinitoVendita3.Checked = True

    End Sub

    Private Sub PredefinitoVendita3Ivato_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoVendita3Ivato.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineIvatoVendita3_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineIvatoVendita3.Click

        PredefinitoVendita3Ivato.Checked = True

    End Sub

    Private Sub PredefinitoVendita4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoVendita4.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineImponibileVendita4_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineImponibileVendita4.Click

        PredefinitoVendita4.Checked = True

    End Sub

    Private Sub PredefinitoVendita4Ivato_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoVendita4Ivato.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineIvatoVendita4_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineIvatoVendita4.Click

        PredefinitoVendita4Ivato.Checked = True

    End Sub

    Private Sub PredefinitoVendita5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoVendita5.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineImponibileVendita5_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineImponibileVendita5.Click

        PredefinitoVendita5.Checked = True

    End Sub

    Private Sub PredefinitoVendita5Ivato_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PredefinitoVendita5Ivato.CheckedChanged

        CaricaImmaginiPrezziPredefiniti()

    End Sub

    Private Sub ImmagineIvatoVendita5_Click(sender As System.Object, e As System.EventArgs) Handles ImmagineIvatoVendita5.Click

        PredefinitoVendita5Ivato.Checked = True

    End Sub

    ''' <summary>
    ''' For each of the six lists, the checked option gets ImmaginePredefinito and its partner gets
    ''' ImmagineNoPredefinito. The label states which price is derived: with the net option checked
    ''' the VAT-inclusive price is recomputed from the net one, and with the Ivato option checked it
    ''' is the other way round. The Ivato test comes second, so it would decide if both were
    ''' checked; with neither checked the previous images and text remain.
    ''' </summary>
    Sub CaricaImmaginiPrezziPredefiniti()

        ' *** Carica le immagini in base ai parametri predefiniti ***
        '
        If PredefinitoAcquisto.Checked = True Then

            ImmagineImponibileAcquisto.Image = ImmaginePredefinito.Image
            ImmagineIvatoAcquisto.Image = ImmagineNoPredefinito.Image

            LabelAcquisto.Text = "Riallinea il prezzo ivato in base all'imponibile ..."

        End If

        If PredefinitoAcquistoIvato.Checked = True Then

            ImmagineImponibileAcquisto.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoAcquisto.Image = ImmaginePredefinito.Image

            LabelAcquisto.Text = "Riallinea l'imponibile in base al prezzo ivato ..."

        End If

        If PredefinitoVendita1.Checked = True Then

            ImmagineImponibileVendita1.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita1.Image = ImmagineNoPredefinito.Image

            LabelVendita1.Text = "Riallinea il prezzo ivato in base all'imponibile ..."

        End If

        If PredefinitoVendita1Ivato.Checked = True Then

            ImmagineImponibileVendita1.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita1.Image = ImmaginePredefinito.Image

            LabelVendita1.Text = "Riallinea l'imponibile in base al prezzo ivato ..."

        End If

        If PredefinitoVendita2.Checked = True Then

            ImmagineImponibileVendita2.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita2.Image = ImmagineNoPredefinito.Image

            LabelVendita2.Text = "Riallinea il prezzo ivato in base all'imponibile ..."

        End If

        If PredefinitoVendita2Ivato.Checked = True Then

            ImmagineImponibileVendita2.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita2.Image = ImmaginePredefinito.Image

            LabelVendita2.Text = "Riallinea l'imponibile in base al prezzo ivato ..."

        End If

        If PredefinitoVendita3.Checked = True Then

            ImmagineImponibileVendita3.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita3.Image = ImmagineNoPredefinito.Image

            LabelVendita3.Text = "Riallinea il prezzo ivato in base all'imponibile ..."

        End If

        If PredefinitoVendita3Ivato.Checked = True Then

            ImmagineImponibileVendita3.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita3.Image = ImmaginePredefinito.Image

            LabelVendita3.Text = "Riallinea l'imponibile in base al prezzo ivato ..."

        End If

        If PredefinitoVendita4.Checked = True Then

            ImmagineImponibileVendita4.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita4.Image = ImmagineNoPredefinito.Image

            LabelVendita4.Text = "Riallinea il prezzo ivato in base all'imponibile ..."

        End If

        If PredefinitoVendita4Ivato.Checked = True Then

            ImmagineImponibileVendita4.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita4.Image = ImmaginePredefinito.Image

            LabelVendita4.Text = "Riallinea l'imponibile in base al prezzo ivato ..."

        End If

        If PredefinitoVendita5.Checked = True Then

            ImmagineImponibileVendita5.Image = ImmaginePredefinito.Image
            ImmagineIvatoVendita5.Image = ImmagineNoPredefinito.Image

            LabelVendita5.Text = "Riallinea il prezzo ivato in base all'imponibile ..."

        End If

        If PredefinitoVendita5Ivato.Checked = True Then

            ImmagineImponibileVendita5.Image = ImmagineNoPredefinito.Image
            ImmagineIvatoVendita5.Image = ImmaginePredefinito.Image

            LabelVendita5.Text = "Riallinea l'imponibile in base al prezzo ivato ..."

        End If

        ' Any default-selection change, including those raised while Load fills the options,
        ' re-enables the run button.
        ReimpostaATuttiGliArticoli.Enabled = True

    End Sub

    ''' <summary>
    ''' Any argument other than "Blocca" unlocks; the two mode options and all six group boxes
    ''' always change together.
    ''' </summary>
    Sub BloccaSbloccaCampi(ByVal CosaFare As String)

        ' *** Blocca o sblocca i campi in ingresso della form ***
        '
        If CosaFare = "Blocca" Then

            RiallineaListini.Enabled = False
            RiallineaPrezzi.Enabled = False

            GroupBoxAcquisto.Enabled = False

            GroupBoxVendita1.Enabled = False
            GroupBoxVendita2.Enabled = False
            GroupBoxVendita3.Enabled = False
            GroupBoxVendita4.Enabled = False
            GroupBoxVendita5.Enabled = False

        Else

            RiallineaListini.Enabled = True
            RiallineaPrezzi.Enabled = True

            GroupBoxAcquisto.Enabled = True

            GroupBoxVendita1.Enabled = True
            GroupBoxVendita2.Enabled = True
            GroupBoxVendita3.Enabled = True
            GroupBoxVendita4.Enabled = True
            GroupBoxVendita5.Enabled = True

        End If

    End Sub

End Class
