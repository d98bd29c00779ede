' Manages a chain of address, tax-number and contact text boxes on this form, plus a second chain
' for a destination address. Each box has a companion label that acts as a placeholder. The label
' shows while the box is empty and unfocused, and clicking it hides it and hands focus to the box.
' Every text change also sets Modificato to True. Pressing the key whose code equals
' NumColArticolo moves focus to the next box and is swallowed, skipping boxes parked at
' PosizioneNascosta. The postcode boxes can accept a visible suggested postcode, town and
' province, and the tax-number boxes are checked with ControllaPIVA and ControllaCF and can
' trigger a lookup of an existing record through CercaAnagraficaDa and CaricaDatiAnagrafica.
Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every TextChanged handler in this form follows the same two steps: it marks the form as
    ''' modified, then recomputes the placeholder, including when the text is set by code rather
    ''' than typed.
    ''' </summary>
    Private Sub Indirizzo_TextChanged(sender As Object, e As EventArgs) Handles Indirizzo.TextChanged
        Modificato = True
        ' The Focused test keeps the placeholder hidden while the user empties the box in place,
        ' so the label only reappears once focus has gone; LostFocus then shows it.
        If Indirizzo.Text = "" And Indirizzo.Focused = False Then
            LabelIndirizzo.Visible = True
        Else
            LabelIndirizzo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder labels forward clicks: the label is hidden and focus is given to the box it
    ''' stands for, and every Label*_Click below repeats this pattern.
    ''' </summary>
    Private Sub LabelCap_Click(sender As Object, e As EventArgs) Handles LabelCap.Click
        LabelCap.Visible = False
        Cap.Focus()
    End Sub

    ''' <summary>
    ''' Selecting the existing text on entry lets the first keystroke replace the whole value; an
    ''' empty box is left without a selection.
    ''' </summary>
    Private Sub Cap_GotFocus(sender As Object, e As EventArgs) Handles Cap.GotFocus
        LabelCap.Visible = False
        If Cap.Text <> "" Then
            Cap.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The postcode box reacts to two keys: NumColArticolo, which either accepts the visible
    ''' suggestion or simply advances, and character code 27 (Escape), which calls
    ''' ChiudiCampiRiceraComuni without copying anything.
    ''' </summary>
    Private Sub Cap_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Cap.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                ' With a suggestion visible, its postcode, town and province are copied in
                ' together, and focus jumps past Comune and Provincia straight to Stato because
                ' they are already filled.
                If ComuneTrovato.Visible = True Then
                    ' Casing follows the address box: the suggestion is upper-cased only when
                    ' Indirizzo equals its own upper-case form. For example "VIA ROMA 1" gives
                    ' upper-case fields while "Via Roma 1" copies the suggestion as is. An empty
                    ' Indirizzo also equals its upper-case form, so it too yields upper case.
                    If Indirizzo.Text = UCase(Indirizzo.Text) Then
                        Cap.Text = UCase(CapTrovato.Text)
                        Comune.Text = UCase(ComuneTrovato.Text)
                        Provincia.Text = UCase(ProvinciaTrovata.Text)
                    Else
                        Cap.Text = CapTrovato.Text
                        Comune.Text = ComuneTrovato.Text
                        Provincia.Text = ProvinciaTrovata.Text
                    End If
                    ' ChiudiCampiRiceraComuni is called only after CapTrovato, ComuneTrovato and
                    ' ProvinciaTrovata have been read, since they are the source of the copy.
                    ChiudiCampiRiceraComuni()
                    Stato.Focus()
                Else
                    ' With no suggestion visible, the key behaves like a plain advance to Comune.
                    Comune.Focus()
                End If
            ' Escape goes to Comune rather than Stato, because nothing was filled in.
            Case 27
                ChiudiCampiRiceraComuni()
                Comune.Focus()
        End Select

        ' Only the NumColArticolo character is suppressed, so it never lands in the text; Escape
        ' and every other key keep their normal handling.
        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    ''' <summary>
    ''' Leaving the postcode box by any route shows the placeholder when empty. If CapTrovato is
    ''' visible, it calls ChiudiCampiRiceraComuni without copying the suggestion.
    ''' </summary>
    Private Sub Cap_LostFocus(sender As Object, e As EventArgs) Handles Cap.LostFocus
        If Cap.Text = "" Then
            LabelCap.Visible = True
        Else
            LabelCap.Visible = False
        End If
        If CapTrovato.Visible = True Then
            ChiudiCampiRiceraComuni()
        End If
    End Sub

    Private Sub Cap_TextChanged(sender As Object, e As EventArgs) Handles Cap.TextChanged
        Modificato = True
        If Cap.Text = "" And Cap.Focused = False Then
            LabelCap.Visible = True
        Else
            LabelCap.Visible = False
        End If
    End Sub

    Private Sub LabelComune_Click(sender As Object, e As EventArgs) Handles LabelComune.Click
        LabelComune.Visible = False
        Comune.Focus()
    End Sub

    Private Sub Comune_GotFocus(sender As Object, e As EventArgs) Handles Comune.GotFocus
        LabelComune.Visible = False
        If Comune.Text <> "" Then
            Comune.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Comune only advances to Provincia; a suggestion is accepted from this box only through
    ''' Comune_LostFocus.
    ''' </summary>
    Private Sub Comune_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Comune.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                Provincia.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub Comune_LostFocus(sender As Object, e As EventArgs) Handles Comune.LostFocus
        If Comune.Text = "" Then
            LabelComune.Visible = True
        Else
            LabelComune.Visible = False
        End If
        ' A visible suggestion fills the boxes on leaving Comune only when Cap and Provincia are
        ' both still empty, so values already typed there are never overwritten. Comune itself is
        ' replaced by the suggested town, and casing follows Indirizzo as in Cap_KeyPress.
        If ComuneTrovato.Visible = True And Cap.Text = "" And Provincia.Text = "" Then
            If Indirizzo.Text = UCase(Indirizzo.Text) Then
                Cap.Text = UCase(CapTrovato.Text)
                Comune.Text = UCase(ComuneTrovato.Text)
                Provincia.Text = UCase(ProvinciaTrovata.Text)
            Else
                Cap.Text = CapTrovato.Text
                Comune.Text = ComuneTrovato.Text
                Provincia.Text = ProvinciaTrovata.Text
            End If
            ChiudiCampiRiceraComuni()
        End If
    End Sub

    Private Sub Comune_TextChanged(sender As Object, e As EventArgs) Handles Comune.TextChanged
        Modificato = True
        If Comune.Text = "" And Comune.Focused = False Then
            LabelComune.Visible = True
        Else
            LabelComune.Visible = False
        End If
    End Sub

    Private Sub LabelProvincia_Click(sender As Object, e As EventArgs) Handles LabelProvincia.Click
        LabelProvincia.Visible = False
        Provincia.Focus()
    End Sub

    Private Sub Provincia_GotFocus(sender As Object, e As EventArgs) Handles Provincia.GotFocus
        LabelProvincia.Visible = False
        If Provincia.Text <> "" Then
            Provincia.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Provincia advances to Stato, so the main address chain runs Cap, Comune, Provincia, Stato.
    ''' </summary>
    Private Sub Provincia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Provincia.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                Stato.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub Provincia_LostFocus(sender As Object, e As EventArgs) Handles Provincia.LostFocus
        If Provincia.Text = "" Then
            LabelProvincia.Visible = True
        Else
            LabelProvincia.Visible = False
        End If
    End Sub

    Private Sub Provincia_TextChanged(sender As Object, e As EventArgs) Handles Provincia.TextChanged
        Modificato = True
        If Provincia.Text = "" And Provincia.Focused = False Then
            LabelProvincia.Visible = True
        Else
            LabelProvincia.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' LabelNazione is the placeholder for the Stato box, despite the different name.
    ''' </summary>
    Private Sub LabelNazione_Click(sender As Object, e As EventArgs) Handles LabelNazione.Click
        LabelNazione.Visible = False
        Stato.Focus()
    End Sub

    Private Sub Stato_GotFocus(sender As Object, e As EventArgs) Handles Stato.GotFocus
        LabelNazione.Visible = False
        If Stato.Text <> "" Then
            Stato.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' From Stato the chain continues into the tax fields, whose first box may be hidden.
    ''' </summary>
    Private Sub Stato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Stato.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                ' A box counts as hidden when its Location equals PosizioneNascosta. In that case
                ' PartitaIva is skipped and focus goes straight to CodiceFiscale.
                If PartitaIva.Location <> PosizioneNascosta Then
                    PartitaIva.Focus()
                Else
                    CodiceFiscale.Focus()
                End If
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub Stato_LostFocus(sender As Object, e As EventArgs) Handles Stato.LostFocus
        If Stato.Text = "" Then
            LabelNazione.Visible = True
        Else
            LabelNazione.Visible = False
        End If
    End Sub

    Private Sub Stato_TextChanged(sender As Object, e As EventArgs) Handles Stato.TextChanged
        Modificato = True
        If Stato.Text = "" And Stato.Focused = False Then
            LabelNazione.Visible = True
        Else
            LabelNazione.Visible = False
        End If
    End Sub

    Private Sub LabelPartitaIva_Click(sender As Object, e As EventArgs) Handles LabelPartitaIva.Click
        LabelPartitaIva.Visible = False
        PartitaIva.Focus()
    End Sub

    ''' <summary>
    ''' Entering resets the background to white, clearing any error colour that PartitaIva_LostFocus
    ''' set. The error colour is therefore seen only while the box is not being edited.
    ''' </summary>
    Private Sub PartitaIva_GotFocus(sender As Object, e As EventArgs) Handles PartitaIva.GotFocus
        PartitaIva.BackColor = Color.White
        LabelPartitaIva.Visible = False
        If PartitaIva.Text <> "" Then
            PartitaIva.SelectAll()
        End If
    End Sub

    Private Sub PartitaIva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PartitaIva.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                ' The existing-record lookup runs only when Val of IndiceAnagrafica is 0 and a
                ' value has been typed. An empty or non-numeric IndiceAnagrafica text also gives 0
                ' through Val.
                If Val(IndiceAnagrafica.Text) = 0 And Not PartitaIva.Text = "" Then
                    If CercaAnagraficaDa("PartitaIva") Then
                        ' Loading needs the user's confirmation; answering No leaves every field
                        ' as typed.
                        If MsgBox("La partita iva corrisponde ad un'anagrafica esistente, caricarla?", vbQuestion + vbYesNo) = vbYes Then
                            CaricaDatiAnagrafica("PartitaIva")
                        End If
                    End If
                End If
                ' Focus moves to CodiceFiscale whatever the lookup result, including after the
                ' record is loaded.
                CodiceFiscale.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub PartitaIva_LostFocus(sender As Object, e As EventArgs) Handles PartitaIva.LostFocus
        If PartitaIva.Text = "" Then
            LabelPartitaIva.Visible = True
        Else
            LabelPartitaIva.Visible = False
        End If

        ' Validation is chosen by length only. A text of NumColSu characters is checked whole,
        ' while a text of NumColArticolo characters is split into a two-character prefix and the
        ' rest. Any other length leaves the background as it is, normally white from GotFocus.
        If Len(PartitaIva.Text) = NumColSu Then
            If Not ControllaPIVA(PartitaIva.Text) Then
                ' The error colour is read from the ColorePIvaErrata control on F_Documenti, so
                ' both forms show the same shade.
                PartitaIva.BackColor = F_Documenti.ColorePIvaErrata.BackColor
            Else
                PartitaIva.BackColor = Color.White
            End If
        ElseIf Len(PartitaIva.Text) = NumColArticolo Then
            ' The first two characters are upper-cased and the rest kept, so "ab" followed by
            ' other characters becomes "AB" followed by the same characters. Mid with Len as the
            ' count simply takes everything to the end.
            PartitaIva.Text = UCase(Mid(PartitaIva.Text, 1, 2)) & Mid(PartitaIva.Text, 3, Len(PartitaIva.Text))
            ' Only the part from the third character on is passed to ControllaPIVA, so the
            ' two-character prefix is never validated.
            If Not ControllaPIVA(Mid(PartitaIva.Text, 3, Len(PartitaIva.Text))) Then
                PartitaIva.BackColor = F_Documenti.ColorePIvaErrata.BackColor
            Else
                PartitaIva.BackColor = Color.White
            End If
        End If
    End Sub

    Private Sub PartitaIva_TextChanged(sender As Object, e As EventArgs) Handles PartitaIva.TextChanged
        Modificato = True
        If PartitaIva.Text = "" And PartitaIva.Focused = False Then
            LabelPartitaIva.Visible = True
        Else
            LabelPartitaIva.Visible = False
        End If
    End Sub

    Private Sub LabelCodiceFiscale_Click(sender As Object, e As EventArgs) Handles LabelCodiceFiscale.Click
        LabelCodiceFiscale.Visible = False
        CodiceFiscale.Focus()
    End Sub

    ''' <summary>
    ''' Unlike PartitaIva, the tax code is coloured on entry. A 16-character value that fails
    ''' ControllaCF turns red; otherwise the background becomes that of RagioneSociale when
    ''' UtentePrivato is checked, or white.
    ''' </summary>
    Private Sub CodiceFiscale_GotFocus(sender As Object, e As EventArgs) Handles CodiceFiscale.GotFocus
        LabelCodiceFiscale.Visible = False
        If Not CodiceFiscale.Text = "" Then
            CodiceFiscale.SelectAll()
        End If
        If Len(CodiceFiscale.Text) = 16 Then
            If Not ControllaCF(CodiceFiscale.Text) Then
                CodiceFiscale.BackColor = Color.Red
            Else
                If UtentePrivato.Checked Then
                    CodiceFiscale.BackColor = RagioneSociale.BackColor
                Else
                    CodiceFiscale.BackColor = Color.White
                End If
            End If
        Else
            ' Values of any length other than 16 are not checked at all and only get the normal
            ' background.
            If UtentePrivato.Checked Then
                CodiceFiscale.BackColor = RagioneSociale.BackColor
            Else
                CodiceFiscale.BackColor = Color.White
            End If
        End If

        ' An empty tax code is prefilled with the PartitaIva text and selected, so typing replaces
        ' it and the NumColArticolo key keeps it. This happens after the colour check, so the
        ' copied value is not validated until the box is entered again.
        If CodiceFiscale.Text = "" Then
            If Not PartitaIva.Text = "" Then
                CodiceFiscale.Text = PartitaIva.Text
                CodiceFiscale.SelectAll()
            End If
        End If
    End Sub

    Private Sub CodiceFiscale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceFiscale.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                ' This uses the same hidden-box test as Stato_KeyPress: CodiceUfficio at
                ' PosizioneNascosta is skipped in favour of PEC.
                If CodiceUfficio.Location <> PosizioneNascosta Then
                    CodiceUfficio.Focus()
                Else
                    PEC.Focus()
                End If
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub CodiceFiscale_LostFocus(sender As Object, e As EventArgs) Handles CodiceFiscale.LostFocus
        ' Leaving always drops the red colour set in GotFocus and restores the RagioneSociale or
        ' white background, depending on UtentePrivato.
        If UtentePrivato.Checked Then
            CodiceFiscale.BackColor = RagioneSociale.BackColor
        Else
            CodiceFiscale.BackColor = Color.White
        End If

        If CodiceFiscale.Text = "" Then
            LabelCodiceFiscale.Visible = True
        Else
            LabelCodiceFiscale.Visible = False
        End If
        ' Here the lookup runs on leaving the box by any route, not only on the NumColArticolo key
        ' as for PartitaIva. A value copied from PartitaIva during GotFocus is therefore also
        ' searched for as a CodiceFiscale.
        If Val(IndiceAnagrafica.Text) = 0 And Not CodiceFiscale.Text = "" Then
            If CercaAnagraficaDa("CodiceFiscale") Then
                If MsgBox("Il codice fiscale corrisponde ad un'anagrafica esistente, caricarla?", vbQuestion + vbYesNo) = vbYes Then
                    CaricaDatiAnagrafica("CodiceFiscale")
                End If
            End If
        End If
    End Sub

    Private Sub CodiceFiscale_TextChanged(sender As Object, e As EventArgs) Handles CodiceFiscale.TextChanged
        Modificato = True
        If CodiceFiscale.Text = "" And CodiceFiscale.Focused = False Then
            LabelCodiceFiscale.Visible = True
        Else
            LabelCodiceFiscale.Visible = False
        End If
    End Sub

    Private Sub LabelCodiceUfficio_Click(sender As Object, e As EventArgs) Handles LabelCodiceUfficio.Click
        LabelCodiceUfficio.Visible = False
        CodiceUfficio.Focus()
    End Sub

    Private Sub CodiceUfficio_GotFocus(sender As Object, e As EventArgs) Handles CodiceUfficio.GotFocus
        LabelCodiceUfficio.Visible = False
        If CodiceUfficio.Text <> "" Then
            CodiceUfficio.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' CodiceUfficio is reached only when it is not hidden and always leads on to PEC.
    ''' </summary>
    Private Sub CodiceUfficio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceUfficio.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                PEC.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub CodiceUfficio_LostFocus(sender As Object, e As EventArgs) Handles CodiceUfficio.LostFocus
        If CodiceUfficio.Text = "" Then
            LabelCodiceUfficio.Visible = True
        Else
            LabelCodiceUfficio.Visible = False
        End If
    End Sub

    Private Sub CodiceUfficio_TextChanged(sender As Object, e As EventArgs) Handles CodiceUfficio.TextChanged
        Modificato = True
        If CodiceUfficio.Text = "" And CodiceUfficio.Focused = False Then
            LabelCodiceUfficio.Visible = True
        Else
            LabelCodiceUfficio.Visible = False
        End If
    End Sub

    Private Sub LabelPEC_Click(sender As Object, e As EventArgs) Handles LabelPEC.Click
        LabelPEC.Visible = False
        PEC.Focus()
    End Sub

    Private Sub PEC_GotFocus(sender As Object, e As EventArgs) Handles PEC.GotFocus
        LabelPEC.Visible = False
        If PEC.Text <> "" Then
            PEC.SelectAll()
        End If
    End Sub

    Private Sub PEC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PEC.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                Email.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub PEC_LostFocus(sender As Object, e As EventArgs) Handles PEC.LostFocus
        If PEC.Text = "" Then
            LabelPEC.Visible = True
        Else
            LabelPEC.Visible = False
        End If
    End Sub

    Private Sub PEC_TextChanged(sender As Object, e As EventArgs) Handles PEC.TextChanged
        Modificato = True
        If PEC.Text = "" And PEC.Focused = False Then
            LabelPEC.Visible = True
        Else
            LabelPEC.Visible = False
        End If
    End Sub

    Private Sub LabelEmail_Click(sender As Object, e As EventArgs) Handles LabelEmail.Click
        LabelEmail.Visible = False
        Email.Focus()
    End Sub

    Private Sub Email_GotFocus(sender As Object, e As EventArgs) Handles Email.GotFocus
        LabelEmail.Visible = False
        If Email.Text <> "" Then
            Email.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Email leads to Altro, the last box of the main chain.
    ''' </summary>
    Private Sub Email_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                Altro.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub Email_LostFocus(sender As Object, e As EventArgs) Handles Email.LostFocus
        If Email.Text = "" Then
            LabelEmail.Visible = True
        Else
            LabelEmail.Visible = False
        End If
    End Sub

    Private Sub Email_TextChanged(sender As Object, e As EventArgs) Handles Email.TextChanged
        Modificato = True
        If Email.Text = "" And Email.Focused = False Then
            LabelEmail.Visible = True
        Else
            LabelEmail.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' LabelCampoAltro is the placeholder for the Altro box.
    ''' </summary>
    Private Sub LabelCampoAltro_Click(sender As Object, e As EventArgs) Handles LabelCampoAltro.Click
        LabelCampoAltro.Visible = False
        Altro.Focus()
    End Sub

    Private Sub Altro_GotFocus(sender As Object, e As EventArgs) Handles Altro.GotFocus
        LabelCampoAltro.Visible = False
        If Altro.Text <> "" Then
            Altro.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Altro ends the chain: the NumColArticolo key is swallowed below but moves focus nowhere,
    ''' since its Case is empty.
    ''' </summary>
    Private Sub Altro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Altro.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo

        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub Altro_LostFocus(sender As Object, e As EventArgs) Handles Altro.LostFocus
        If Altro.Text = "" Then
            LabelCampoAltro.Visible = True
        Else
            LabelCampoAltro.Visible = False
        End If
    End Sub

    Private Sub Altro_TextChanged(sender As Object, e As EventArgs) Handles Altro.TextChanged
        Modificato = True
        If Altro.Text = "" And Altro.Focused = False Then
            LabelCampoAltro.Visible = True
        Else
            LabelCampoAltro.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' From here the destination block mirrors the main address block, using the boxes suffixed
    ''' with Destinazione and the suggestion boxes suffixed with 2.
    ''' </summary>
    Private Sub LabelRagioneSocialeDestinazione_Click(sender As Object, e As EventArgs) Handles LabelRagioneSocialeDestinazione.Click
        LabelRagioneSocialeDestinazione.Visible = False
        RagioneSocialeDestinazione.Focus()
    End Sub

    Private Sub RagioneSocialeDestinazione_GotFocus(sender As Object, e As EventArgs) Handles RagioneSocialeDestinazione.GotFocus
        LabelRagioneSocialeDestinazione.Visible = False
        If RagioneSocialeDestinazione.Text <> "" Then
            RagioneSocialeDestinazione.SelectAll()
        End If
    End Sub

    Private Sub RagioneSocialeDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RagioneSocialeDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                IndirizzoDestinazione.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub RagioneSocialeDestinazione_LostFocus(sender As Object, e As EventArgs) Handles RagioneSocialeDestinazione.LostFocus
        If RagioneSocialeDestinazione.Text = "" Then
            LabelRagioneSocialeDestinazione.Visible = True
        Else
            LabelRagioneSocialeDestinazione.Visible = False
        End If
    End Sub

    Private Sub RagioneSocialeDestinazione_TextChanged(sender As Object, e As EventArgs) Handles RagioneSocialeDestinazione.TextChanged
        Modificato = True
        If RagioneSocialeDestinazione.Text = "" And RagioneSocialeDestinazione.Focused = False Then
            LabelRagioneSocialeDestinazione.Visible = True
        Else
            LabelRagioneSocialeDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelIndirizzoDestinazione_Click(sender As Object, e As EventArgs) Handles LabelIndirizzoDestinazione.Click
        LabelIndirizzoDestinazione.Visible = False
        IndirizzoDestinazione.Focus()
    End Sub

    Private Sub IndirizzoDestinazione_GotFocus(sender As Object, e As EventArgs) Handles IndirizzoDestinazione.GotFocus
        LabelIndirizzoDestinazione.Visible = False
        If IndirizzoDestinazione.Text <> "" Then
            IndirizzoDestinazione.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The destination chain runs RagioneSocialeDestinazione, IndirizzoDestinazione,
    ''' CapDestinazione, ComuneDestinazione, ProvinciaDestinazione, StatoDestinazione.
    ''' </summary>
    Private Sub IndirizzoDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles IndirizzoDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                CapDestinazione.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub IndirizzoDestinazione_LostFocus(sender As Object, e As EventArgs) Handles IndirizzoDestinazione.LostFocus
        If IndirizzoDestinazione.Text = "" Then
            LabelIndirizzoDestinazione.Visible = True
        Else
            LabelIndirizzoDestinazione.Visible = False
        End If
    End Sub

    Private Sub IndirizzoDestinazione_TextChanged(sender As Object, e As EventArgs) Handles IndirizzoDestinazione.TextChanged
        Modificato = True
        If IndirizzoDestinazione.Text = "" And IndirizzoDestinazione.Focused = False Then
            LabelIndirizzoDestinazione.Visible = True
        Else
            LabelIndirizzoDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelCapDestinazione_Click(sender As Object, e As EventArgs) Handles LabelCapDestinazione.Click
        LabelCapDestinazione.Visible = False
        CapDestinazione.Focus()
    End Sub

    Private Sub CapDestinazione_GotFocus(sender As Object, e As EventArgs) Handles CapDestinazione.GotFocus
        LabelCapDestinazione.Visible = False
        If CapDestinazione.Text <> "" Then
            CapDestinazione.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' This works like Cap_KeyPress. NumColArticolo accepts the CapTrovato2, ComuneTrovato2 and
    ''' ProvinciaTrovata2 suggestion and jumps to StatoDestinazione, or just moves to
    ''' ComuneDestinazione. Escape calls ChiudiCampiRiceraComuni2 and goes to ComuneDestinazione.
    ''' </summary>
    Private Sub CapDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CapDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                If ComuneTrovato2.Visible = True Then
                    ' Casing here follows IndirizzoDestinazione, not the main Indirizzo, so the
                    ' two blocks can differ in case.
                    If IndirizzoDestinazione.Text = UCase(IndirizzoDestinazione.Text) Then
                        CapDestinazione.Text = UCase(CapTrovato2.Text)
                        ComuneDestinazione.Text = UCase(ComuneTrovato2.Text)
                        ProvinciaDestinazione.Text = UCase(ProvinciaTrovata2.Text)
                    Else
                        CapDestinazione.Text = CapTrovato2.Text
                        ComuneDestinazione.Text = ComuneTrovato2.Text
                        ProvinciaDestinazione.Text = ProvinciaTrovata2.Text
                    End If
                    ChiudiCampiRiceraComuni2()
                    StatoDestinazione.Focus()
                Else
                    ComuneDestinazione.Focus()
                End If
            Case 27
                ChiudiCampiRiceraComuni2()
                ComuneDestinazione.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub CapDestinazione_LostFocus(sender As Object, e As EventArgs) Handles CapDestinazione.LostFocus
        If CapDestinazione.Text = "" Then
            LabelCapDestinazione.Visible = True
        Else
            LabelCapDestinazione.Visible = False
        End If
        ' Leaving with the CapTrovato2 suggestion visible calls ChiudiCampiRiceraComuni2 without
        ' copying anything, as in Cap_LostFocus.
        If CapTrovato2.Visible = True Then
            ChiudiCampiRiceraComuni2()
        End If
    End Sub

    Private Sub CapDestinazione_TextChanged(sender As Object, e As EventArgs) Handles CapDestinazione.TextChanged
        Modificato = True
        If CapDestinazione.Text = "" And CapDestinazione.Focused = False Then
            LabelCapDestinazione.Visible = True
        Else
            LabelCapDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelComuneDestinazione_Click(sender As Object, e As EventArgs) Handles LabelComuneDestinazione.Click
        LabelComuneDestinazione.Visible = False
        ComuneDestinazione.Focus()
    End Sub

    Private Sub ComuneDestinazione_GotFocus(sender As Object, e As EventArgs) Handles ComuneDestinazione.GotFocus
        LabelComuneDestinazione.Visible = False
        If ComuneDestinazione.Text <> "" Then
            ComuneDestinazione.SelectAll()
        End If
    End Sub

    Private Sub ComuneDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComuneDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                ProvinciaDestinazione.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub ComuneDestinazione_LostFocus(sender As Object, e As EventArgs) Handles ComuneDestinazione.LostFocus
        If ComuneDestinazione.Text = "" Then
            LabelComuneDestinazione.Visible = True
        Else
            LabelComuneDestinazione.Visible = False
        End If
        ' The destination boxes are filled from the suggestion only when CapDestinazione and
        ' ProvinciaDestinazione are both empty, with the same rule and casing as Comune_LostFocus.
        If ComuneTrovato2.Visible = True And CapDestinazione.Text = "" And ProvinciaDestinazione.Text = "" Then
            If IndirizzoDestinazione.Text = UCase(IndirizzoDestinazione.Text) Then
                CapDestinazione.Text = UCase(CapTrovato2.Text)
                ComuneDestinazione.Text = UCase(ComuneTrovato2.Text)
                ProvinciaDestinazione.Text = UCase(ProvinciaTrovata2.Text)
            Else
                CapDestinazione.Text = CapTrovato2.Text
                ComuneDestinazione.Text = ComuneTrovato2.Text
                ProvinciaDestinazione.Text = ProvinciaTrovata2.Text
            End If
            ChiudiCampiRiceraComuni2()
        End If
    End Sub

    Private Sub ComuneDestinazione_TextChanged(sender As Object, e As EventArgs) Handles ComuneDestinazione.TextChanged
        Modificato = True
        If ComuneDestinazione.Text = "" And ComuneDestinazione.Focused = False Then
            LabelComuneDestinazione.Visible = True
        Else
            LabelComuneDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelProvinciaDestinazione_Click(sender As Object, e As EventArgs) Handles LabelProvinciaDestinazione.Click
        LabelProvinciaDestinazione.Visible = False
        ProvinciaDestinazione.Focus()
    End Sub

    Private Sub ProvinciaDestinazione_GotFocus(sender As Object, e As EventArgs) Handles ProvinciaDestinazione.GotFocus
        LabelProvinciaDestinazione.Visible = False
        If ProvinciaDestinazione.Text <> "" Then
            ProvinciaDestinazione.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' ProvinciaDestinazione advances to StatoDestinazione, the last box reached by the destination
    ''' chain's key navigation.
    ''' </summary>
    Private Sub ProvinciaDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ProvinciaDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                StatoDestinazione.Focus()
        End Select

        Dim keyAscii As Integer = Convert.ToInt32(e.KeyChar)
        e.Handled = (keyAscii = NumColArticolo)
    End Sub

    Private Sub ProvinciaDestinazione_LostFocus(sender As Object, e As EventArgs) Handles ProvinciaDestinazione.LostFocus
        If ProvinciaDestinazione.Text = "" Then
            LabelProvinciaDestinazione.Visible = True
        Else
            LabelProvinciaDestinazione.Visible = False
        End If
    End Sub

    Private Sub ProvinciaDestinazione_TextChanged(sender As Object, e As EventArgs) Handles ProvinciaDestinazione.TextChanged
        Modificato = True
        If ProvinciaDestinazione.Text = "" And ProvinciaDestinazione.Focused = False Then
            LabelProvinciaDestinazione.Visible = True
        Else
            LabelProvinciaDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' This is the same label-to-box hand-off as the other placeholders, here for
    ''' StatoDestinazione.
    ''' </summary>
    Private Sub LabelStatoDestinazione_Click(sender As Object, e As EventArgs) Handles LabelStatoDestinazione.Click
        LabelStatoDestinazione.Visible = False
        StatoDestinazione.Focus()
    End Sub

End Class
