Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniGenerali
Imports BelneNix.FunzioniDataBase
Imports BelneNix.FunzioniAnagrafiche
Imports BelneNix.FunzioniMagazzino


Imports BelneNix.FunzioniVendite
Imports BelneNix.FunzioniAcquisti
Imports BelneNix.FunzioniStampa
Imports BelneNix.FunzioniDocumenti
Imports BelneNix.FunzioniAnteprima
Imports BelneNix.FunzioniEmailPEC
Imports BelneNix.FunzioniIVA
Imports BelneNix.FunzioniDichiarazioneLiquidazioneIVA
Imports BelneNix.FunzioniScadenziario
Imports BelneNix.FunzioniAziende
Imports BelneNix.FunzioniBilancio
Imports BelneNix.FunzioniPagamenti
Imports BelneNix.FunzioniAccessoriABilancio
Imports BelneNix.FunzioniBackUp

Imports BelneNix.FunzioniOrdini
Imports BelneNix.FunzioniProgressivi
Imports BelneNix.FunzioniSchedaAssistenza
Imports BelneNix.FunzioniArchivi


Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills CapDestinazione with the Cap of the first Comuni row whose Comune equals the typed
    ''' destination town. If no row matches, the postcode box keeps its previous text. The shared
    ''' connection is opened here and closed at the end, so it must be closed on entry, because Open
    ''' on an already open OleDbConnection raises an error.
    ''' </summary>
    Public Sub TrovaCapDaComune2()

        Dim cmdSQL As New OleDb.OleDbCommand

        ' The candidate list is emptied even though this lookup fills only one box, so any earlier
        ' list of towns disappears.
        ComuniTrovati2.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        ' The ? is an OleDb positional placeholder; the town text is bound as a parameter rather
        ' than concatenated into the SQL, so quotes inside town names need no escaping.
        g_Comando = "Select Cap " & "FROM Comuni where Comune = ? "

        cmdSQL.CommandText = g_Comando
        cmdSQL.Parameters.AddWithValue("?", ComuneDestinazione.Text)

        cmdSQL.Connection = ConnessioneDBCOMUNI
        Dim Rs = cmdSQL.ExecuteReader()

        ' Only the first matching row is read; if several rows share a town name, the one the
        ' provider returns first wins.
        If Rs.HasRows Then

            Rs.Read()

            CapDestinazione.Text = Rs.Item("Cap")
        End If

        Rs.Close()

        ConnessioneDBCOMUNI.Close()

    End Sub

    ''' <summary>
    ''' The postcode search runs on every key release only while the town box is empty, so once a
    ''' town is set, further postcode edits do not reopen the lookup.
    ''' </summary>
    Private Sub CapDestinazione_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CapDestinazione.KeyUp

        If ComuneDestinazione.Text = "" Then
            TrovaComuniDaCap2()
        End If

    End Sub
    ''' <summary>
    ''' Hides and clears the three preview controls and the candidate list. It is called after a
    ''' choice is confirmed, on Escape, and when a town search finds nothing.
    ''' </summary>
    Public Sub ChiudiCampiRiceraComuni2()

        ComuneTrovato2.Visible = False
        ProvinciaTrovata2.Visible = False
        CapTrovato2.Visible = False
        ComuniTrovati2.Visible = False

        ComuneTrovato2.Text = ""
        ProvinciaTrovata2.Text = ""
        CapTrovato2.Text = ""
        ComuniTrovati2.Text = ""


    End Sub

    ''' <summary>
    ''' Double-clicking a candidate copies the preview postcode, the chosen town and the preview
    ''' province into the destination fields. It then hides the lookup controls and moves focus on
    ''' to StatoDestinazione.
    ''' </summary>
    Private Sub ComuniTrovati2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComuniTrovati2.DoubleClick
        If ComuniTrovati2.SelectedItems.Count > 0 Then

            CapDestinazione.Text = CapTrovato2.Text
            ComuneDestinazione.Text = ComuniTrovati2.SelectedItem.ToString
            ProvinciaDestinazione.Text = ProvinciaTrovata2.Text

            ' Order matters here. TrovaCapDaComune2 reads ComuneDestinazione, so the town must be
            ' written first. It also clears ComuniTrovati2, so it must run before the list is
            ' hidden.
            If CapDestinazione.Text = "" Then TrovaCapDaComune2()
            ChiudiCampiRiceraComuni2()
            StatoDestinazione.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Keyboard counterpart of the double click. The NumColArticolo key confirms the selected town;
    ''' with nothing selected, it closes the list and returns to the town box. Escape (code 27)
    ''' always closes the list and returns to the town box.
    ''' </summary>
    Private Sub ComuniTrovati2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComuniTrovati2.KeyPress
        If Asc(e.KeyChar) = NumColArticolo Then
            If ComuniTrovati2.SelectedItems.Count > 0 Then

                ' Letter case follows the address box. If IndirizzoDestinazione is already all
                ' upper case, which is also true when it is empty, the copied postcode, town and
                ' province are upper-cased too; for example, an address "VIA ROMA 1" turns a
                ' selected "Milano" into "MILANO".
                If IndirizzoDestinazione.Text = UCase(IndirizzoDestinazione.Text) Then
                    CapDestinazione.Text = UCase(CapTrovato2.Text)
                    ComuneDestinazione.Text = UCase(ComuniTrovati2.SelectedItem.ToString)
                    ProvinciaDestinazione.Text = UCase(ProvinciaTrovata2.Text)
                Else
                    CapDestinazione.Text = CapTrovato2.Text
                    ComuneDestinazione.Text = ComuniTrovati2.SelectedItem.ToString
                    ProvinciaDestinazione.Text = ProvinciaTrovata2.Text
                End If

                If CapDestinazione.Text = "" Then TrovaCapDaComune2()
                ChiudiCampiRiceraComuni2()
                StatoDestinazione.Focus()

            Else
                ChiudiCampiRiceraComuni2()
                ComuneDestinazione.Focus()

            End If
        End If

        If Asc(e.KeyChar) = 27 Then
            ChiudiCampiRiceraComuni2()
            ComuneDestinazione.Focus()
        End If

        ' Only the NumColArticolo key is marked handled, which keeps it from the control's default
        ' processing; Escape and all other keys pass through.
        e.Handled = (Convert.ToInt32(e.KeyChar) = NumColArticolo)
    End Sub

    ''' <summary>
    ''' The province search runs on key release only while both the town and the postcode are still
    ''' empty.
    ''' </summary>
    Private Sub ProvinciaDestinazione_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ProvinciaDestinazione.KeyUp

        If ComuneDestinazione.Text = "" And CapDestinazione.Text = "" Then
            TrovaComuniDaProvincia2()
        End If

    End Sub

    ''' <summary>
    ''' Looks up the typed destination town. On a match, it shows the town's postcode, name and
    ''' province in the preview controls and hides the candidate list. With no match, it calls
    ''' ChiudiCampiRiceraComuni2 so stale previews disappear. The destination boxes themselves are
    ''' not changed here.
    ''' </summary>
    Public Sub TrovaComuneDaComune2()
        Dim cmdSQL As New OleDb.OleDbCommand

        ComuniTrovati2.Items.Clear()

        ' The connection string is reassigned from the global on every call before opening.
        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI

        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select * " & "FROM Comuni where Comune = ? "


        cmdSQL.CommandText = g_Comando
        cmdSQL.Parameters.AddWithValue("?", ComuneDestinazione.Text)

        cmdSQL.Connection = ConnessioneDBCOMUNI
        Dim Rs = cmdSQL.ExecuteReader()

        ' Only rows whose Comune equals the whole typed text match, so a partly typed name clears
        ' the preview on each key release until the full name is typed.
        If Rs.HasRows Then

            Rs.Read()

            CapTrovato2.Text = Rs.Item("Cap")
            ComuneTrovato2.Text = Rs.Item("Comune")
            ProvinciaTrovata2.Text = Rs.Item("Provincia")

            ComuneTrovato2.Visible = True
            ProvinciaTrovata2.Visible = True
            CapTrovato2.Visible = True
            ComuniTrovati2.Visible = False
        Else
            ChiudiCampiRiceraComuni2()

        End If

        Rs.Close()

        ConnessioneDBCOMUNI.Close()

    End Sub

    ''' <summary>
    ''' The town search runs on every key release only while both province and postcode are empty.
    ''' Each of the three destination KeyUp handlers starts its lookup only while the other fields
    ''' it checks are blank.
    ''' </summary>
    Private Sub ComuneDestinazione_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComuneDestinazione.KeyUp

        If ProvinciaDestinazione.Text = "" And CapDestinazione.Text = "" Then
            TrovaComuneDaComune2()
        End If

    End Sub

    ''' <summary>
    ''' Opens the shared grid search for customers, seeded with the current company name, and loads
    ''' the chosen record by its index.
    ''' </summary>
    Private Sub CercaAnagrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CercaAnagrafica.Click

        ' The result globals are zeroed before the dialog opens, so a cancelled search leaves
        ' g_IndiceRicercato at 0 and nothing is loaded below.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""

        ' Disposing the default F_CercaInGriglia instance makes the ShowDialog below create a
        ' fresh one, so the dialog starts from the search settings assigned on the next lines.
        F_CercaInGriglia.Dispose()

        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = RagioneSociale.Text

        F_CercaInGriglia.ShowDialog()
        ' The search string is cleared once the dialog returns, so a later opening of the grid
        ' from elsewhere does not reuse it.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        If g_IndiceRicercato <> 0 Then
            ' Fields are cleared before the index is set, so CaricaDatiAnagrafica("Indice") fills
            ' a blank form. Setting a nonzero IndiceAnagrafica also disables CodiceAnagrafica
            ' through IndiceAnagrafica_TextChanged.
            PulisciCampiAnagrafica()

            IndiceAnagrafica.Text = g_IndiceRicercato

            CaricaDatiAnagrafica("Indice")
        End If

    End Sub

    ''' <summary>
    ''' Clicking an overlay label hides it and hands focus to the box it covers; the same pattern
    ''' repeats for every customer field below.
    ''' </summary>
    Private Sub LabelCognome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCognome.Click
        LabelCognome.Visible = False
        Cognome.Focus()
    End Sub
    ''' <summary>
    ''' Selecting the existing text on entry lets a typed value replace it at once.
    ''' </summary>
    Private Sub Cognome_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cognome.GotFocus
        LabelCognome.Visible = False
        If Cognome.Text <> "" Then
            Cognome.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' The NumColArticolo key moves focus to Nome and is swallowed, so the box does not process it
    ''' too.
    ''' </summary>
    Private Sub Cognome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Cognome.KeyPress

        If Asc(e.KeyChar) = NumColArticolo Then
            Nome.Focus()
        End If

        e.Handled = (Convert.ToInt32(e.KeyChar) = NumColArticolo)
    End Sub
    ''' <summary>
    ''' On leaving, the overlay label returns only if the box was left empty.
    ''' </summary>
    Private Sub Cognome_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cognome.LostFocus
        If Cognome.Text = "" Then
            LabelCognome.Visible = True
        Else
            LabelCognome.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Any change marks the sheet as modified. The label reappears only when the box is empty and
    ''' not focused, so clearing the box while typing in it keeps the label hidden until focus
    ''' leaves.
    ''' </summary>
    Private Sub Cognome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cognome.TextChanged
        Modificato = True

        If Cognome.Text = "" And Not Cognome.Focused Then
            LabelCognome.Visible = True
        Else
            LabelCognome.Visible = False
        End If

    End Sub

    Private Sub LabelNome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelNome.Click
        LabelNome.Visible = False
        Nome.Focus()
    End Sub
    Private Sub Nome_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nome.GotFocus
        LabelNome.Visible = False
        If Nome.Text <> "" Then
            Nome.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The NumColArticolo key moves focus on to Indirizzo, continuing the entry chain from Cognome.
    ''' </summary>
    Private Sub Nome_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Nome.KeyPress

        If Asc(e.KeyChar) = NumColArticolo Then
            Indirizzo.Focus()
        End If

        e.Handled = (Convert.ToInt32(e.KeyChar) = NumColArticolo)
    End Sub
    ''' <summary>
    ''' Besides restoring the overlay label, leaving the first-name box checks the archive when both
    ''' names are filled and no stored record is loaded (index 0). The search text is the trimmed
    ''' surname and first name joined by one space, so " X " and "Y" give "X Y"; it is passed
    ''' together with the current customer code.
    ''' </summary>
    Private Sub Nome_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nome.LostFocus
        If Nome.Text = "" Then
            LabelNome.Visible = True
        Else
            LabelNome.Visible = False
        End If

        If Trim(Cognome.Text) <> "" And Trim(Nome.Text) <> "" And Val(IndiceAnagrafica.Text) = 0 Then
            ControllaEsistenzaAnagrafica(Trim(Cognome.Text) & " " & Trim(Nome.Text), CodiceAnagrafica.Text)
        End If

    End Sub

    Private Sub Nome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nome.TextChanged
        Modificato = True

        If Nome.Text = "" And Not Nome.Focused Then
            LabelNome.Visible = True
        Else
            LabelNome.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rearranges the customer block for the checked customer type. Company and public
    ''' administration show RagioneSociale and move the two name boxes to PosizioneNascosta; a
    ''' private user gets the reverse. The checked option is drawn in bold, and tab stops and focus
    ''' follow the visible name fields.
    ''' </summary>
    Public Sub AggiornaSituazioneTipologiaCliente()
        ' These are fixed pixel positions shared by several controls. PosizioneCognome also places
        ' the RagioneSociale label, PosizioneRagioneSociale also places Cognome, and PosizioneNome
        ' places the Cognome label, so editing one point moves several controls.
        Dim PosizioneRagioneSociale As New Point(3, 76)
        Dim PosizioneCognome As New Point(4, 79)
        Dim PosizioneNome As New Point(4, 79)
        Dim PosizioneRagioneSociale_PA As New Point(174, 76)
        Dim PosizioneCognome_PA As New Point(175, 79)

        ' The three blocks are separate Ifs rather than ElseIf. Should more than one option be
        ' checked, each block runs in turn, and the last one's layout and focus win.
        If AziendaPrivata.Checked = True Then

            AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Bold)
            UtentePrivato.Font = New Font("Arial", 9, FontStyle.Regular)
            PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Regular)

            LabelRagioneSociale.Location = PosizioneCognome
            RagioneSociale.Location = PosizioneRagioneSociale

            LabelCognome.Location = PosizioneNascosta
            Cognome.Location = PosizioneNascosta
            LabelNome.Location = PosizioneNascosta
            Nome.Location = PosizioneNascosta

            ' Company layout: PartitaIva sits at the left of the row, and CodiceFiscale is
            ' narrowed to 151 px starting at x 142. Its label is 3 px narrower, 148 px, so it fits
            ' inside the box.
            CodiceFiscale.Location = New System.Drawing.Point(142, 144)
            LabelCodiceFiscale.Location = New System.Drawing.Point(143, 146)

            CodiceFiscale.Width = 151
            LabelCodiceFiscale.Width = CodiceFiscale.Width - 3

            LabelPartitaIva.Location = New System.Drawing.Point(4, 146)
            PartitaIva.Location = New System.Drawing.Point(3, 144)

            AggiornaAnagraficaWebService.Location = New System.Drawing.Point(116, 143)

            LabelCodiceUfficio.Location = New System.Drawing.Point(295, 146)
            CodiceUfficio.Location = New System.Drawing.Point(294, 144)

            CodiceFiscale.BackColor = Color.White
            LabelCodiceFiscale.BackColor = Color.White

            ' The office code accepts up to 7 characters for a company and up to 6 for a public
            ' administration.
            CodiceUfficio.MaxLength = 7

            Nome.TabStop = False
            Cognome.TabStop = False
            RagioneSociale.TabStop = True

            RagioneSociale.Focus()

        End If

        If PubblicaAmministrazione.Checked = True Then


            AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Regular)
            UtentePrivato.Font = New Font("Arial", 9, FontStyle.Regular)
            PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Bold)

            LabelRagioneSociale.Location = PosizioneCognome
            RagioneSociale.Location = PosizioneRagioneSociale

            LabelCognome.Location = PosizioneNascosta
            Cognome.Location = PosizioneNascosta
            LabelNome.Location = PosizioneNascosta
            Nome.Location = PosizioneNascosta

            ' Public administration layout: with PartitaIva and the web button at
            ' PosizioneNascosta, CodiceFiscale takes the left part of the row, 290 px wide from x
            ' 3, and its label is 287 px.
            CodiceFiscale.Location = New System.Drawing.Point(3, 144)
            LabelCodiceFiscale.Location = New System.Drawing.Point(4, 146)

            CodiceFiscale.Width = 290
            LabelCodiceFiscale.Width = CodiceFiscale.Width - 3

            LabelPartitaIva.Location = PosizioneNascosta
            PartitaIva.Location = PosizioneNascosta
            AggiornaAnagraficaWebService.Location = PosizioneNascosta

            LabelCodiceUfficio.Location = New System.Drawing.Point(295, 146)
            CodiceUfficio.Location = New System.Drawing.Point(294, 144)

            CodiceFiscale.BackColor = Color.White
            LabelCodiceFiscale.BackColor = Color.White

            CodiceUfficio.MaxLength = 6
            Nome.TabStop = False
            Cognome.TabStop = False
            RagioneSociale.TabStop = True

            RagioneSociale.Focus()

        End If

        ' Private-user layout: Cognome takes the company-name spot and Nome the spot at x 174. The
        ' office code and VAT fields go to PosizioneNascosta, and CodiceFiscale widens to 375 px
        ' with a label 4 px narrower.
        If UtentePrivato.Checked = True Then


            AziendaPrivata.Font = New Font("Arial", 9, FontStyle.Regular)
            UtentePrivato.Font = New Font("Arial", 9, FontStyle.Bold)
            PubblicaAmministrazione.Font = New Font("Arial", 9, FontStyle.Regular)

            LabelRagioneSociale.Location = PosizioneNascosta
            RagioneSociale.Location = PosizioneNascosta

            LabelCognome.Location = PosizioneNome
            Cognome.Location = PosizioneRagioneSociale
            LabelNome.Location = PosizioneCognome_PA
            Nome.Location = PosizioneRagioneSociale_PA

            Nome.TabStop = True
            Cognome.TabStop = True
            RagioneSociale.TabStop = False

            CodiceFiscale.Location = New System.Drawing.Point(3, 144)
            LabelCodiceFiscale.Location = New System.Drawing.Point(4, 146)

            CodiceFiscale.Width = 375
            LabelCodiceFiscale.Width = CodiceFiscale.Width - 4

            LabelPartitaIva.Location = PosizioneNascosta
            PartitaIva.Location = PosizioneNascosta

            AggiornaAnagraficaWebService.Location = PosizioneNascosta

            LabelCodiceUfficio.Location = PosizioneNascosta
            CodiceUfficio.Location = PosizioneNascosta

            CodiceUfficio.MaxLength = 7

            ' For a private user, the tax code takes the company-name box's background color,
            ' while the other two types force white.
            CodiceFiscale.BackColor = RagioneSociale.BackColor
            LabelCodiceFiscale.BackColor = RagioneSociale.BackColor

            Cognome.Focus()

        End If

        ' The option buttons are taken out of the tab order after every layout change, so Tab
        ' moves only between data fields.
        AziendaPrivata.TabStop = False
        PubblicaAmministrazione.TabStop = False
        UtentePrivato.TabStop = False

    End Sub

    ''' <summary>
    ''' All three options share the same layout routine, which reads the checked states afresh each
    ''' time.
    ''' </summary>
    Private Sub AziendaPrivata_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AziendaPrivata.CheckedChanged
        AggiornaSituazioneTipologiaCliente()

    End Sub

    Private Sub UtentePrivato_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtentePrivato.CheckedChanged
        AggiornaSituazioneTipologiaCliente()

    End Sub

    Private Sub PubblicaAmministrazione_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PubblicaAmministrazione.CheckedChanged
        AggiornaSituazioneTipologiaCliente()

    End Sub

    ''' <summary>
    ''' Loads the existing record matched by company name, then hides the notice and this button.
    ''' </summary>
    Private Sub CaricaAnagraficaGiaPresente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaricaAnagraficaGiaPresente.Click

        CaricaDatiAnagrafica("RagioneSociale")
        InfoAnagrafica.Visible = False
        CaricaAnagraficaGiaPresente.Visible = False

    End Sub

    ''' <summary>
    ''' Validates the typed VAT number and, if a matching archive record exists, offers to load it;
    ''' otherwise it offers a web download of company data. When the configured VAT number is
    ''' enabled, it also offers a report with production value, risk and rating.
    ''' </summary>
    Private Sub AggiornaAnagraficaWebService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaAnagraficaWebService.Click

        ' With On Error Resume Next, any runtime error, including one raised inside a web call,
        ' moves execution to the next statement instead of stopping the routine, so the final
        ' cursor reset is still reached.
        On Error Resume Next

        ' The feature flag is checked before the wait cursor is shown, so this exit needs no
        ' cursor reset.
        If g_AggiornamentoDatiAnagraficaTramiteWebService = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim StringaDaControllare As String
        Dim Risposta As Boolean


        StringaDaControllare = ""

        'prima proviamo a vedere se è presente o meno la sigla del paese

        If Len(Trim(PartitaIva.Text)) = NumColSu Then

            'siamo di fronte a una partita iva senza stato
            StringaDaControllare = Trim(PartitaIva.Text)

        Else


            ' A trimmed length equal to NumColSu is used as it stands. The other accepted length
            ' is NumColArticolo: the first two characters are upper-cased and the rest appended
            ' unchanged. Any other length restores the cursor and leaves without a message.
            If Len(Trim(PartitaIva.Text)) = NumColArticolo Then
                StringaDaControllare = UCase(Mid(Trim(PartitaIva.Text), 1, 2)) & Mid(Trim(PartitaIva.Text), 3, Len(Trim(PartitaIva.Text)))

            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        End If

        ' ControllaPIVA decides validity; a False result ends the routine silently after the
        ' cursor is restored.
        Risposta = ControllaPIVA(StringaDaControllare)

        If Risposta = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'Ora prima di chiamare il servizio web per scaricare i dati relativi all'anagrafica vediamo se l'anagrafica è già presente in archivio

        Dim AnagraficaNonPresenteInArchivio As Boolean
        ' The flag becomes True either when the form already holds a stored record (index above 0)
        ' or when the archive search below finds no match. In both cases, the web download is
        ' offered next.
        AnagraficaNonPresenteInArchivio = False

        If Val(IndiceAnagrafica.Text) > 0 Then AnagraficaNonPresenteInArchivio = True

        If AnagraficaNonPresenteInArchivio = False Then

            ' When CercaAnagraficaDa("PartitaIva") reports a match, the user may load that record.
            ' Whatever the answer, the web steps are skipped, because the flag stays False.
            If CercaAnagraficaDa("PartitaIva") = True Then

                Dim ImpostazioneImportazione As MsgBoxResult
                ImpostazioneImportazione = MsgBox("La partita iva esiste corrisponde ad un'anagrafica presente in archivio, caricarla?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

                If ImpostazioneImportazione = vbYes Then
                    CaricaDatiAnagrafica("PartitaIva")
                End If

            Else
                AnagraficaNonPresenteInArchivio = True
            End If

        End If

        If AnagraficaNonPresenteInArchivio = True Then
            'Chiediamo all'utente se vuole importare i dati dall'anagrafica individuata

            Dim ImpostazioneImportazione As MsgBoxResult
            ' DefaultButton2 makes No the preselected answer, so accepting the default does not
            ' start a download.
            ImpostazioneImportazione = MsgBox("Scaricare dal web i dati relativi alla partita iva inserita?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Ricerca Web dati anagrafica - Versione BETA")

            If ImpostazioneImportazione = vbYes Then

                Call ScaricaDatiAnagraficiDaWebService(StringaDaControllare)

                ' Results arrive through g_ globals set by ScaricaDatiAnagraficiDaWebService. Only
                ' a "Positivo" outcome overwrites the customer address fields and the tax code,
                ' and Cognome and Nome are cleared so that only the company name is filled.
                If g_EsitoRichiestaDatiAnagraficiWebService = "Positivo" Then

                    RagioneSociale.Text = g_RagioneSocialeWebService
                    Cognome.Text = ""
                    Nome.Text = ""
                    Indirizzo.Text = g_IndirizzoWebService
                    Cap.Text = g_CapWebService
                    Comune.Text = g_ComuneWebService
                    Provincia.Text = g_ProvinciaWebService
                    CodiceFiscale.Text = g_CodiceFiscaleWebService

                End If


            End If

            ' The report step is gated on the VAT number stored in the configuration, not on the
            ' typed one. It runs after the data prompt, whatever the user answered there.
            If PartitaIvaAbilitataAScaricareReportCreditSafe(g_PartitaIvaInseritaInConfigurazioni) = True Then
                'SCARICO IL REPORT CREDIT SAFE
                Dim ImpostazioneVisualizzazione As MsgBoxResult
                ImpostazioneVisualizzazione = MsgBox("Visualizzare i dati aggiuntivi relativi alla partita iva inserita?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)

                If ImpostazioneVisualizzazione = vbYes Then


                    Call ScaricaReportAziendaleWebService(StringaDaControllare)

                    If g_EsitoRichiestaReportAnagraficiWebService = "Positivo" Then

                        ' When g_ValoreUltimaProduzione is empty, the production line is left out.
                        ' Otherwise the value is converted to a number and formatted with
                        ' g_DecimaliValuta decimals, followed by the euro sign.
                        If g_ValoreUltimaProduzione <> "" Then

                            MsgBox("Valore Produzione: " & FormatNumber(ConvertiInNumero(g_ValoreUltimaProduzione), g_DecimaliValuta) & " €" & vbLf & vbCr & "Rischio: " & g_Rischio & " (" & g_RischioValore & ")" & vbLf & vbCr & "Punteggio Rating: " & g_ValoreRating & "/100", MsgBoxStyle.Information)

                        Else

                            MsgBox("Rischio: " & g_Rischio & " (" & g_RischioValore & ")" & vbLf & vbCr & "Punteggio Rating: " & g_ValoreRating & "/100", MsgBoxStyle.Information)

                        End If

                    End If

                End If
            End If

        End If

        ' Restores the cursor and puts the caret after the last character, so the user can keep
        ' editing the VAT number. On Error GoTo 0 turns resume-next handling off before leaving.
        Me.Cursor = Cursors.Default
        PartitaIva.Focus()
        PartitaIva.SelectionStart = PartitaIva.Text.Length
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' One-shot timer. On its first tick, it shows the web button when the feature is enabled and
    ''' narrows PartitaIva to 113 px to make room, then stops itself.
    ''' </summary>
    Private Sub TimerAggiornamentoAnagraficaTramiteWebService_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAggiornamentoAnagraficaTramiteWebService.Tick

        If g_AggiornamentoDatiAnagraficaTramiteWebService = True Then
            AggiornaAnagraficaWebService.Visible = True
            LabelPartitaIva.Width = 110
            PartitaIva.Width = 113
        End If

        TimerAggiornamentoAnagraficaTramiteWebService.Stop()
        TimerAggiornamentoAnagraficaTramiteWebService.Enabled = False

    End Sub

    ''' <summary>
    ''' Clicking an option saves it in the per-user configuration file as the default customer type
    ''' for this sheet code, under PredefinitoTipoUtente_ followed by CodiceSchedaAssistenza. Only
    ''' MouseUp saves, so changing the option from the keyboard stores nothing.
    ''' </summary>
    Private Sub AziendaPrivata_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AziendaPrivata.MouseUp
        Modificato = True
        ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, "Configurazioni", "PredefinitoTipoUtente_" & CodiceSchedaAssistenza.Text, "AziendaPrivata", False)
    End Sub

    Private Sub UtentePrivato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UtentePrivato.MouseUp
        Modificato = True
        ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, "Configurazioni", "PredefinitoTipoUtente_" & CodiceSchedaAssistenza.Text, "UtentePrivato", False)
    End Sub

    Private Sub PubblicaAmministrazione_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PubblicaAmministrazione.MouseUp
        Modificato = True
        ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, "Configurazioni", "PredefinitoTipoUtente_" & CodiceSchedaAssistenza.Text, "PubblicaAmministrazione", False)
    End Sub


    ''' <summary>
    ''' As in F_Documenti: the code of a stored customer (nonzero index) is locked.
    ''' </summary>
    Private Sub IndiceAnagrafica_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndiceAnagrafica.TextChanged
        ' Val gives 0 for empty or non-numeric text, so a new sheet with a blank index keeps the
        ' code editable.
        CodiceAnagrafica.Enabled = Val(IndiceAnagrafica.Text) = 0
    End Sub

    Private Sub LabelCodiceAnagrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodiceAnagrafica.Click
        LabelCodiceAnagrafica.Visible = False
        CodiceAnagrafica.Focus()
    End Sub
    Private Sub CodiceAnagrafica_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.GotFocus
        LabelCodiceAnagrafica.Visible = False
        If CodiceAnagrafica.Text <> "" Then
            CodiceAnagrafica.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' The NumColArticolo key loads the record by code only when Indice holds 0 or no number, then
    ''' moves focus to the company name.
    ''' </summary>
    Private Sub CodiceAnagrafica_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress

        If Asc(e.KeyChar) = NumColArticolo Then
            If Val(Indice.Text) = 0 Then CaricaDatiAnagrafica("Codice")
            RagioneSociale.Focus()
        End If

        e.Handled = (Convert.ToInt32(e.KeyChar) = NumColArticolo)
    End Sub
    Private Sub CodiceAnagrafica_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.LostFocus
        If CodiceAnagrafica.Text = "" Then
            LabelCodiceAnagrafica.Visible = True
        Else
            LabelCodiceAnagrafica.Visible = False
        End If
    End Sub
    Private Sub CodiceAnagrafica_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.TextChanged
        Modificato = True

        If CodiceAnagrafica.Text = "" And Not CodiceAnagrafica.Focused Then
            LabelCodiceAnagrafica.Visible = True
        Else
            LabelCodiceAnagrafica.Visible = False
        End If

    End Sub

    Private Sub LabelRagioneSociale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub
    ''' <summary>
    ''' Entering the company name also hides the existing-record notice and its load button, so a
    ''' notice from an earlier check does not stay on screen while the name is edited.
    ''' </summary>
    Private Sub RagioneSociale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False
        InfoAnagrafica.Visible = False
        CaricaAnagraficaGiaPresente.Visible = False

        If RagioneSociale.Text <> "" Then
            RagioneSociale.SelectAll()
        End If
    End Sub

    Private Sub RagioneSociale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RagioneSociale.KeyPress

        If Asc(e.KeyChar) = NumColArticolo Then
            Indirizzo.Focus()
        End If
        ' Escape closes the whole form only when g_AperturaConInvio is set; otherwise this handler
        ' gives Escape no special meaning.
        If Asc(e.KeyChar) = 27 And g_AperturaConInvio = True Then
            Me.Close()
        End If

        e.Handled = (Convert.ToInt32(e.KeyChar) = NumColArticolo)

    End Sub
    Private Sub RagioneSociale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.LostFocus
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If

        ' The duplicate check runs only for sheets not yet tied to a stored record. The company
        ' name is passed untrimmed, unlike the name pair checked in Nome_LostFocus.
        If RagioneSociale.Text <> "" And Val(IndiceAnagrafica.Text) = 0 Then
            ControllaEsistenzaAnagrafica(RagioneSociale.Text, CodiceAnagrafica.Text)
        End If


    End Sub
    Private Sub RagioneSociale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.TextChanged
        Modificato = True

        If RagioneSociale.Text = "" And Not RagioneSociale.Focused Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    Private Sub LabelIndirizzo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelIndirizzo.Click
        LabelIndirizzo.Visible = False
        Indirizzo.Focus()
    End Sub
    Private Sub Indirizzo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indirizzo.GotFocus
        LabelIndirizzo.Visible = False
        If Indirizzo.Text <> "" Then
            Indirizzo.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The NumColArticolo key passes focus to Cap; RagioneSociale and Nome also lead here, so both
    ''' customer layouts continue along the same address chain.
    ''' </summary>
    Private Sub Indirizzo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Indirizzo.KeyPress

        If Asc(e.KeyChar) = NumColArticolo Then
            Cap.Focus()
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = NumColArticolo)
    End Sub
    ''' <summary>
    ''' The overlay label returns only when the address box is left empty.
    ''' </summary>
    Private Sub Indirizzo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indirizzo.LostFocus

        If Indirizzo.Text = "" Then
            LabelIndirizzo.Visible = True
        Else
            LabelIndirizzo.Visible = False
        End If

    End Sub

End Class
