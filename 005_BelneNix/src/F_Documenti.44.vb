' Manages the input fields of the document header: customer details, a delivery destination and a
' job, each in its own group box chosen by three check options. Almost every text field follows
' one pattern. A companion label is visible only while the field is empty and unfocused, and
' clicking the label hides it and focuses the field. Focusing selects the existing text, and any
' text change sets the shared Modificato flag. A character whose code equals NumColArticolo is
' swallowed and moves focus along a fixed chain of fields, while some LostFocus handlers validate
' the VAT number and tax code, offer to load a matching existing record, or copy postal code, town
' and province from the lookup fields CapTrovato2, ComuneTrovato2 and ProvinciaTrovata2.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports ActiveReports
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

#Region "Metodi di Controllo"

    ''' <summary>
    ''' Checks the VAT number when focus leaves the field and colours it with the background of
    ''' ColorePIvaErrata when the check fails, without blocking the user or changing the value. Only
    ''' two lengths are tested. A value of NumColRitenuta characters is checked whole, and a value
    ''' of NumColArticolo characters is treated as a two-letter country prefix followed by the
    ''' number. Any other length leaves the background as it already was, so an earlier error colour
    ''' can persist.
    ''' </summary>
    Private Sub PartitaIva_LostFocus(sender As Object, e As EventArgs) Handles PartitaIva.LostFocus


        ' Controllo che la partita iva sia nel formato corretto 
        ' Se non è corretta la segnalo ma posso continuare, posso avere anagrafiche all'estero
        If PartitaIva.Text = "" Then LabelPartitaIva.Visible = True Else LabelPartitaIva.Visible = False
        ' The length alone decides which form is assumed; the content is not inspected to tell the
        ' two cases apart.
        If Len(PartitaIva.Text) = NumColRitenuta Then
            If Not ControllaPIVA(PartitaIva.Text) Then PartitaIva.BackColor = ColorePIvaErrata.BackColor Else PartitaIva.BackColor = Color.White
        ElseIf Len(PartitaIva.Text) = NumColArticolo Then
            ' The prefix is upper-cased in place before the check, so a value starting with "it"
            ' becomes "IT" followed by the unchanged rest. Mid with a length longer than what
            ' remains simply returns the rest of the string. Rewriting Text here can raise
            ' TextChanged, which sets Modificato even though the user typed nothing.
            PartitaIva.Text = UCase(Mid(PartitaIva.Text, 1, 2)) & Mid(PartitaIva.Text, 3, Len(PartitaIva.Text))
            ' Partita Iva con prefisso di nazionalità, lo ignoro nel controllo
            If Not ControllaPIVA(Mid(PartitaIva.Text, 3, Len(PartitaIva.Text))) Then PartitaIva.BackColor = ColorePIvaErrata.BackColor Else PartitaIva.BackColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Runs for every change, programmatic ones included, such as the prefix rewrite in
    ''' PartitaIva_LostFocus.
    ''' </summary>
    Private Sub PartitaIva_TextChanged(sender As Object, e As EventArgs) Handles PartitaIva.TextChanged
        Modificato = True
        ' The Focused test keeps the placeholder hidden while the user clears the field and is
        ' still in it; the LostFocus handler shows it once focus leaves. Every TextChanged handler
        ' below uses the same rule.
        If PartitaIva.Text = "" And PartitaIva.Focused = False Then LabelPartitaIva.Visible = True Else LabelPartitaIva.Visible = False
    End Sub
    ''' <summary>
    ''' After hiding the placeholder, focusing the field runs CodiceFiscale_GotFocus, with its
    ''' colouring and VAT copy.
    ''' </summary>
    Private Sub LabelCodiceFiscale_Click(sender As Object, e As EventArgs) Handles LabelCodiceFiscale.Click
        LabelCodiceFiscale.Visible = False
        CodiceFiscale.Focus()
    End Sub
    ''' <summary>
    ''' On entry the tax code is coloured. It turns red when it has exactly 16 characters and
    ''' ControllaCF rejects it; otherwise it takes the RagioneSociale background for private users
    ''' and white for others. CodiceFiscale_LostFocus resets the colour without checking again, so
    ''' the red mark is visible only while the field has focus.
    ''' </summary>
    Private Sub CodiceFiscale_GotFocus(sender As Object, e As EventArgs) Handles CodiceFiscale.GotFocus
        LabelCodiceFiscale.Visible = False
        If CodiceFiscale.Text <> "" Then CodiceFiscale.SelectAll()
        If Len(CodiceFiscale.Text) = 16 Then
            ' In this single-line If, the second If belongs to the Else branch, so the
            ' UtentePrivato colouring applies only when ControllaCF accepts the code.
            If Not ControllaCF(CodiceFiscale.Text) Then CodiceFiscale.BackColor = Color.Red Else If UtentePrivato.Checked Then CodiceFiscale.BackColor = RagioneSociale.BackColor Else CodiceFiscale.BackColor = Color.White
        Else
            If UtentePrivato.Checked Then CodiceFiscale.BackColor = RagioneSociale.BackColor Else CodiceFiscale.BackColor = Color.White
        End If
        ' When the tax code is empty but a VAT number exists, the VAT number is proposed and
        ' selected, so a first keystroke replaces it. Both the assignment and SelectAll belong to
        ' the inner If. The proposed value is not validated, because the checks above already ran
        ' on the empty text.
        If CodiceFiscale.Text = "" Then If PartitaIva.Text <> "" Then CodiceFiscale.Text = PartitaIva.Text : CodiceFiscale.SelectAll()

    End Sub
    ''' <summary>
    ''' A character whose code equals NumColArticolo moves on to the office code. It goes straight
    ''' to PEC when CodiceUfficio has been parked at PosizioneNascosta.
    ''' </summary>
    Private Sub CodiceFiscale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceFiscale.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                If CodiceUfficio.Location <> PosizioneNascosta Then CodiceUfficio.Focus() Else PEC.Focus()
        End Select
        ' Handled is True only for that one character, so it never reaches the text while every
        ' other key is typed normally; the other KeyPress handlers do the same.
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    ''' <summary>
    ''' Searches for an existing record by tax code only when none is loaded and the field is not
    ''' empty. Val of IndiceAnagrafica is 0 for an empty or non-numeric index as well. If
    ''' CercaAnagraficaDa reports a match, the user decides whether CaricaDatiAnagrafica loads that
    ''' record.
    ''' </summary>
    Private Sub CodiceFiscale_LostFocus(sender As Object, e As EventArgs) Handles CodiceFiscale.LostFocus
        If UtentePrivato.Checked Then CodiceFiscale.BackColor = RagioneSociale.BackColor Else CodiceFiscale.BackColor = Color.White
        If CodiceFiscale.Text = "" Then LabelCodiceFiscale.Visible = True Else LabelCodiceFiscale.Visible = False
        If Val(IndiceAnagrafica.Text) = 0 And CodiceFiscale.Text <> "" Then
            If CercaAnagraficaDa("CodiceFiscale") = True Then
                If MsgBox("Il codice fiscale corrisponde ad un'anagrafica esistente, caricarla?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then CaricaDatiAnagrafica("CodiceFiscale")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The VAT copy made in CodiceFiscale_GotFocus also arrives here and marks the form modified;
    ''' the label stays hidden because the field has focus.
    ''' </summary>
    Private Sub CodiceFiscale_TextChanged(sender As Object, e As EventArgs) Handles CodiceFiscale.TextChanged
        Modificato = True
        If CodiceFiscale.Text = "" And CodiceFiscale.Focused = False Then LabelCodiceFiscale.Visible = True Else LabelCodiceFiscale.Visible = False

    End Sub

    Private Sub LabelCodiceUfficio_Click(sender As Object, e As EventArgs) Handles LabelCodiceUfficio.Click
        LabelCodiceUfficio.Visible = False
        CodiceUfficio.Focus()
    End Sub
    ''' <summary>
    ''' Selecting the whole text on entry lets the first keystroke overwrite the old value; every
    ''' GotFocus handler below does this for non-empty fields.
    ''' </summary>
    Private Sub CodiceUfficio_GotFocus(sender As Object, e As EventArgs) Handles CodiceUfficio.GotFocus
        LabelCodiceUfficio.Visible = False
        If CodiceUfficio.Text <> "" Then CodiceUfficio.SelectAll()
    End Sub
    Private Sub CodiceUfficio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceUfficio.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                PEC.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    Private Sub CodiceUfficio_LostFocus(sender As Object, e As EventArgs) Handles CodiceUfficio.LostFocus
        If CodiceUfficio.Text = "" Then LabelCodiceUfficio.Visible = True Else LabelCodiceUfficio.Visible = False
    End Sub
    Private Sub CodiceUfficio_TextChanged(sender As Object, e As EventArgs) Handles CodiceUfficio.TextChanged
        Modificato = True
        If CodiceUfficio.Text = "" And CodiceUfficio.Focused = False Then LabelCodiceUfficio.Visible = True Else LabelCodiceUfficio.Visible = False
    End Sub

    Private Sub LabelPEC_Click(sender As Object, e As EventArgs) Handles LabelPEC.Click
        LabelPEC.Visible = False
        PEC.Focus()
    End Sub
    Private Sub PEC_GotFocus(sender As Object, e As EventArgs) Handles PEC.GotFocus
        LabelPEC.Visible = False
        If PEC.Text <> "" Then PEC.SelectAll()
    End Sub
    ''' <summary>
    ''' The customer chain continues from PEC to Altro.
    ''' </summary>
    Private Sub PEC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PEC.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                Altro.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    Private Sub PEC_LostFocus(sender As Object, e As EventArgs) Handles PEC.LostFocus
        If PEC.Text = "" Then LabelPEC.Visible = True Else LabelPEC.Visible = False
    End Sub
    Private Sub PEC_TextChanged(sender As Object, e As EventArgs) Handles PEC.TextChanged
        Modificato = True
        If PEC.Text = "" And PEC.Focused = False Then LabelPEC.Visible = True Else LabelPEC.Visible = False
    End Sub

    Private Sub LabelCampoAltro_Click(sender As Object, e As EventArgs) Handles LabelCampoAltro.Click
        LabelCampoAltro.Visible = False
        Altro.Focus()
    End Sub
    Private Sub Altro_GotFocus(sender As Object, e As EventArgs) Handles Altro.GotFocus
        LabelCampoAltro.Visible = False
        If Altro.Text <> "" Then Altro.SelectAll()
    End Sub
    ''' <summary>
    ''' Altro ends the customer chain: the Select has no cases, so the NumColArticolo character is
    ''' swallowed but focus stays in this field.
    ''' </summary>
    Private Sub Altro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Altro.KeyPress
        Select Case Asc(e.KeyChar)

        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    Private Sub Altro_LostFocus(sender As Object, e As EventArgs) Handles Altro.LostFocus
        If Altro.Text = "" Then LabelCampoAltro.Visible = True Else LabelCampoAltro.Visible = False
    End Sub
    Private Sub Altro_TextChanged(sender As Object, e As EventArgs) Handles Altro.TextChanged
        Modificato = True
        If Altro.Text = "" And Altro.Focused = False Then LabelCampoAltro.Visible = True Else LabelCampoAltro.Visible = False
    End Sub

    ''' <summary>
    ''' Starts the destination chain, which runs company name, address, postal code, town, province,
    ''' country, phone and notes.
    ''' </summary>
    Private Sub LabelRagioneSocialeDestinazione_Click(sender As Object, e As EventArgs) Handles LabelRagioneSocialeDestinazione.Click
        LabelRagioneSocialeDestinazione.Visible = False
        RagioneSocialeDestinazione.Focus()
    End Sub
    Private Sub RagioneSocialeDestinazione_GotFocus(sender As Object, e As EventArgs) Handles RagioneSocialeDestinazione.GotFocus
        LabelRagioneSocialeDestinazione.Visible = False
        If RagioneSocialeDestinazione.Text <> "" Then RagioneSocialeDestinazione.SelectAll()
    End Sub
    Private Sub RagioneSocialeDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RagioneSocialeDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                IndirizzoDestinazione.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    Private Sub RagioneSocialeDestinazione_LostFocus(sender As Object, e As EventArgs) Handles RagioneSocialeDestinazione.LostFocus
        If RagioneSocialeDestinazione.Text = "" Then LabelRagioneSocialeDestinazione.Visible = True Else LabelRagioneSocialeDestinazione.Visible = False
    End Sub
    Private Sub RagioneSocialeDestinazione_TextChanged(sender As Object, e As EventArgs) Handles RagioneSocialeDestinazione.TextChanged
        Modificato = True
        If RagioneSocialeDestinazione.Text = "" And RagioneSocialeDestinazione.Focused = False Then LabelRagioneSocialeDestinazione.Visible = True Else LabelRagioneSocialeDestinazione.Visible = False
    End Sub

    Private Sub LabelIndirizzoDestinazione_Click(sender As Object, e As EventArgs) Handles LabelIndirizzoDestinazione.Click
        LabelIndirizzoDestinazione.Visible = False
        IndirizzoDestinazione.Focus()
    End Sub
    Private Sub IndirizzoDestinazione_GotFocus(sender As Object, e As EventArgs) Handles IndirizzoDestinazione.GotFocus
        LabelIndirizzoDestinazione.Visible = False
        If IndirizzoDestinazione.Text <> "" Then IndirizzoDestinazione.SelectAll()
    End Sub
    Private Sub IndirizzoDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles IndirizzoDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                CapDestinazione.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    Private Sub IndirizzoDestinazione_LostFocus(sender As Object, e As EventArgs) Handles IndirizzoDestinazione.LostFocus
        If IndirizzoDestinazione.Text = "" Then LabelIndirizzoDestinazione.Visible = True Else LabelIndirizzoDestinazione.Visible = False
    End Sub
    Private Sub IndirizzoDestinazione_TextChanged(sender As Object, e As EventArgs) Handles IndirizzoDestinazione.TextChanged
        Modificato = True
        If IndirizzoDestinazione.Text = "" And IndirizzoDestinazione.Focused = False Then LabelIndirizzoDestinazione.Visible = True Else LabelIndirizzoDestinazione.Visible = False
    End Sub

    Private Sub LabelCapDestinazione_Click(sender As Object, e As EventArgs) Handles LabelCapDestinazione.Click
        LabelCapDestinazione.Visible = False
        CapDestinazione.Focus()
    End Sub
    Private Sub CapDestinazione_GotFocus(sender As Object, e As EventArgs) Handles CapDestinazione.GotFocus
        LabelCapDestinazione.Visible = False
        If CapDestinazione.Text <> "" Then CapDestinazione.SelectAll()
    End Sub
    ''' <summary>
    ''' Accepting a postal code: when the suggestion ComuneTrovato2 is shown, the key copies its
    ''' postal code, town and province into the destination. It then jumps to StatoDestinazione,
    ''' skipping the town and province just filled. Without a suggestion it simply moves to
    ''' ComuneDestinazione.
    ''' </summary>
    Private Sub CapDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CapDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                If ComuneTrovato2.Visible Then

                    ' Suggested values follow the casing of the address and are upper-cased when
                    ' the address equals its upper-case form. "VIA ROMA 1" gives upper-case town
                    ' and province, while "Via Roma 1" keeps them as the lookup shows them. An
                    ' empty address, or one without letters, also counts as upper case.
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
            ' A character whose code equals NumColNumeroLotto discards the suggestion and goes to
            ' the town field. Unlike NumColArticolo it is not marked handled, so it is still
            ' delivered to the postal code text.
            Case NumColNumeroLotto
                ChiudiCampiRiceraComuni2()
                ComuneDestinazione.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    ''' <summary>
    ''' The lookup is closed whenever CapTrovato2 is visible, however focus left the field, so a
    ''' suggestion is not kept open behind other fields.
    ''' </summary>
    Private Sub CapDestinazione_LostFocus(sender As Object, e As EventArgs) Handles CapDestinazione.LostFocus
        If CapDestinazione.Text = "" Then LabelCapDestinazione.Visible = True Else LabelCapDestinazione.Visible = False
        If CapTrovato2.Visible Then ChiudiCampiRiceraComuni2()
    End Sub
    Private Sub CapDestinazione_TextChanged(sender As Object, e As EventArgs) Handles CapDestinazione.TextChanged
        Modificato = True
        If CapDestinazione.Text = "" And CapDestinazione.Focused = False Then LabelCapDestinazione.Visible = True Else LabelCapDestinazione.Visible = False
    End Sub

    Private Sub LabelComuneDestinazione_Click(sender As Object, e As EventArgs) Handles LabelComuneDestinazione.Click
        LabelComuneDestinazione.Visible = False
        ComuneDestinazione.Focus()
    End Sub
    Private Sub ComuneDestinazione_GotFocus(sender As Object, e As EventArgs) Handles ComuneDestinazione.GotFocus
        LabelComuneDestinazione.Visible = False
        If ComuneDestinazione.Text <> "" Then ComuneDestinazione.SelectAll()
    End Sub
    Private Sub ComuneDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComuneDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                ProvinciaDestinazione.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    ''' <summary>
    ''' Leaving the town field while a suggestion is shown applies it only if postal code and
    ''' province are both still empty, so values already typed there are not overwritten. The town
    ''' itself is replaced by the suggested one. Casing follows the address exactly as in
    ''' CapDestinazione_KeyPress, and the lookup is closed afterwards.
    ''' </summary>
    Private Sub ComuneDestinazione_LostFocus(sender As Object, e As EventArgs) Handles ComuneDestinazione.LostFocus
        If ComuneDestinazione.Text = "" Then LabelComuneDestinazione.Visible = True Else LabelComuneDestinazione.Visible = False

        If ComuneTrovato2.Visible And CapDestinazione.Text = "" And ProvinciaDestinazione.Text = "" Then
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
        If ComuneDestinazione.Text = "" And ComuneDestinazione.Focused = False Then LabelComuneDestinazione.Visible = True Else LabelComuneDestinazione.Visible = False
    End Sub

    Private Sub LabelProvinciaDestinazione_Click(sender As Object, e As EventArgs) Handles LabelProvinciaDestinazione.Click
        LabelProvinciaDestinazione.Visible = False
        ProvinciaDestinazione.Focus()
    End Sub
    Private Sub ProvinciaDestinazione_GotFocus(sender As Object, e As EventArgs) Handles ProvinciaDestinazione.GotFocus
        LabelProvinciaDestinazione.Visible = False
        If ProvinciaDestinazione.Text <> "" Then ProvinciaDestinazione.SelectAll()
    End Sub
    ''' <summary>
    ''' Province hands on to country, then phone, then notes.
    ''' </summary>
    Private Sub ProvinciaDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ProvinciaDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                StatoDestinazione.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    Private Sub ProvinciaDestinazione_LostFocus(sender As Object, e As EventArgs) Handles ProvinciaDestinazione.LostFocus
        If ProvinciaDestinazione.Text = "" Then LabelProvinciaDestinazione.Visible = True Else LabelProvinciaDestinazione.Visible = False
    End Sub
    Private Sub ProvinciaDestinazione_TextChanged(sender As Object, e As EventArgs) Handles ProvinciaDestinazione.TextChanged
        Modificato = True
        If ProvinciaDestinazione.Text = "" And ProvinciaDestinazione.Focused = False Then LabelProvinciaDestinazione.Visible = True Else LabelProvinciaDestinazione.Visible = False
    End Sub

    Private Sub LabelStatoDestinazione_Click(sender As Object, e As EventArgs) Handles LabelStatoDestinazione.Click
        LabelStatoDestinazione.Visible = False
        StatoDestinazione.Focus()
    End Sub
    Private Sub StatoDestinazione_GotFocus(sender As Object, e As EventArgs) Handles StatoDestinazione.GotFocus
        LabelStatoDestinazione.Visible = False
        If StatoDestinazione.Text <> "" Then StatoDestinazione.SelectAll()
    End Sub
    Private Sub StatoDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles StatoDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                TelefonoDestinazione.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    Private Sub StatoDestinazione_LostFocus(sender As Object, e As EventArgs) Handles StatoDestinazione.LostFocus
        If StatoDestinazione.Text = "" Then LabelStatoDestinazione.Visible = True Else LabelStatoDestinazione.Visible = False
    End Sub
    Private Sub StatoDestinazione_TextChanged(sender As Object, e As EventArgs) Handles StatoDestinazione.TextChanged
        Modificato = True
        If StatoDestinazione.Text = "" And StatoDestinazione.Focused = False Then LabelStatoDestinazione.Visible = True Else LabelStatoDestinazione.Visible = False
    End Sub

    Private Sub LabelTelefonoDestinazione_Click(sender As Object, e As EventArgs) Handles LabelTelefonoDestinazione.Click
        LabelTelefonoDestinazione.Visible = False
        TelefonoDestinazione.Focus()
    End Sub
    Private Sub TelefonoDestinazione_GotFocus(sender As Object, e As EventArgs) Handles TelefonoDestinazione.GotFocus
        LabelTelefonoDestinazione.Visible = False
        If TelefonoDestinazione.Text <> "" Then TelefonoDestinazione.SelectAll()
    End Sub
    Private Sub TelefonoDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TelefonoDestinazione.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                NoteDestinazione.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    Private Sub TelefonoDestinazione_LostFocus(sender As Object, e As EventArgs) Handles TelefonoDestinazione.LostFocus
        If TelefonoDestinazione.Text = "" Then LabelTelefonoDestinazione.Visible = True Else LabelTelefonoDestinazione.Visible = False
    End Sub
    Private Sub TelefonoDestinazione_TextChanged(sender As Object, e As EventArgs) Handles TelefonoDestinazione.TextChanged
        Modificato = True
        If TelefonoDestinazione.Text = "" And TelefonoDestinazione.Focused = False Then LabelTelefonoDestinazione.Visible = True Else LabelTelefonoDestinazione.Visible = False
    End Sub

    Private Sub LabelNoteDestinazione_Click(sender As Object, e As EventArgs) Handles LabelNoteDestinazione.Click
        LabelNoteDestinazione.Visible = False
        NoteDestinazione.Focus()
    End Sub
    Private Sub NoteDestinazione_GotFocus(sender As Object, e As EventArgs) Handles NoteDestinazione.GotFocus
        LabelNoteDestinazione.Visible = False
        If NoteDestinazione.Text <> "" Then NoteDestinazione.SelectAll()
    End Sub
    ''' <summary>
    ''' NoteDestinazione ends the destination chain: the Select has no cases, so the key is
    ''' swallowed without moving focus.
    ''' </summary>
    Private Sub NoteDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles NoteDestinazione.KeyPress
        Select Case Asc(e.KeyChar)

        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    Private Sub NoteDestinazione_LostFocus(sender As Object, e As EventArgs) Handles NoteDestinazione.LostFocus
        If NoteDestinazione.Text = "" Then LabelNoteDestinazione.Visible = True Else LabelNoteDestinazione.Visible = False
    End Sub
    Private Sub NoteDestinazione_TextChanged(sender As Object, e As EventArgs) Handles NoteDestinazione.TextChanged
        Modificato = True
        If NoteDestinazione.Text = "" And NoteDestinazione.Focused = False Then LabelNoteDestinazione.Visible = True Else LabelNoteDestinazione.Visible = False
    End Sub

    Private Sub LabelCodiceCommessa_Click(sender As Object, e As EventArgs) Handles LabelCodiceCommessa.Click
        LabelCodiceCommessa.Visible = False
        CodiceCommessa.Focus()
    End Sub
    Private Sub CodiceCommessa_GotFocus(sender As Object, e As EventArgs) Handles CodiceCommessa.GotFocus
        LabelCodiceCommessa.Visible = False
        If CodiceCommessa.Text <> "" Then CodiceCommessa.SelectAll()
    End Sub
    Private Sub CodiceCommessa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceCommessa.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                DescrizioneCommessa.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    ''' <summary>
    ''' Leaving the job code while no job is loaded asks CaricaDatiCommessa to load one by code. Val
    ''' of IndiceCommessa is 0 for an empty or non-numeric index too. The call is made even when the
    ''' code itself is empty.
    ''' </summary>
    Private Sub CodiceCommessa_LostFocus(sender As Object, e As EventArgs) Handles CodiceCommessa.LostFocus
        If CodiceCommessa.Text = "" Then LabelCodiceCommessa.Visible = True Else LabelCodiceCommessa.Visible = False
        If Val(IndiceCommessa.Text) = 0 Then CaricaDatiCommessa("Codice")
    End Sub
    Private Sub CodiceCommessa_TextChanged(sender As Object, e As EventArgs) Handles CodiceCommessa.TextChanged
        Modificato = True
        If CodiceCommessa.Text = "" And CodiceCommessa.Focused = False Then LabelCodiceCommessa.Visible = True Else LabelCodiceCommessa.Visible = False
    End Sub

    Private Sub LabelAnnotazioniCommessa_Click(sender As Object, e As EventArgs) Handles LabelAnnotazioniCommessa.Click
        LabelAnnotazioniCommessa.Visible = False
        AnnotazioniCommessa.Focus()
    End Sub
    Private Sub AnnotazioniCommessa_GotFocus(sender As Object, e As EventArgs) Handles AnnotazioniCommessa.GotFocus
        LabelAnnotazioniCommessa.Visible = False
        If AnnotazioniCommessa.Text <> "" Then AnnotazioniCommessa.SelectAll()
    End Sub
    ''' <summary>
    ''' The job chain runs CodiceCommessa, DescrizioneCommessa and these notes, then hands focus on
    ''' to Cap.
    ''' </summary>
    Private Sub AnnotazioniCommessa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AnnotazioniCommessa.KeyPress
        Select Case Asc(e.KeyChar)
            Case NumColArticolo
                Cap.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub
    Private Sub AnnotazioniCommessa_LostFocus(sender As Object, e As EventArgs) Handles AnnotazioniCommessa.LostFocus
        If AnnotazioniCommessa.Text = "" Then LabelAnnotazioniCommessa.Visible = True Else LabelAnnotazioniCommessa.Visible = False
    End Sub
    Private Sub AnnotazioniCommessa_TextChanged(sender As Object, e As EventArgs) Handles AnnotazioniCommessa.TextChanged
        Modificato = True
        If AnnotazioniCommessa.Text = "" And AnnotazioniCommessa.Focused = False Then LabelAnnotazioniCommessa.Visible = True Else LabelAnnotazioniCommessa.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the group box of the checked option, hides the other two and focuses the first useful
    ''' field of the shown section. The checked caption becomes bold in dark grey (64, 64, 64) and
    ''' the others regular in DarkGray. The three blocks are independent: with none checked nothing
    ''' changes, and with more than one checked the last block, Commessa, decides. The result
    ''' depends only on the current Checked states, so repeated calls give the same layout.
    ''' </summary>
    Public Sub AggiornaSituazioneCheckIntestazione()

        If Intestatario.Checked Then
            ' Each call builds new Font objects for the three captions.
            Intestatario.Font = New Font("Arial", 9, FontStyle.Bold)
            Intestatario.ForeColor = Color.FromArgb(64, 64, 64)
            Destinazione.Font = New Font("Arial", 9, FontStyle.Regular)
            Destinazione.ForeColor = Color.DarkGray
            Commessa.Font = New Font("Arial", 9, FontStyle.Regular)
            Commessa.ForeColor = Color.DarkGray
            GroupBoxIntestatario.Visible = True
            GroupBoxDestinazione.Visible = False
            GroupBoxCommessa.Visible = False
            ' With a customer code already present focus goes to the company name; otherwise it
            ' goes to the code so one can be entered first.
            If CodiceAnagrafica.Text <> "" Then RagioneSociale.Focus() Else CodiceAnagrafica.Focus()
        End If

        If Destinazione.Checked Then
            Intestatario.Font = New Font("Arial", 9, FontStyle.Regular)
            Intestatario.ForeColor = Color.DarkGray
            Destinazione.Font = New Font("Arial", 9, FontStyle.Bold)
            Destinazione.ForeColor = Color.FromArgb(64, 64, 64)
            Commessa.Font = New Font("Arial", 9, FontStyle.Regular)
            Commessa.ForeColor = Color.DarkGray
            GroupBoxIntestatario.Visible = False
            GroupBoxDestinazione.Visible = True
            GroupBoxCommessa.Visible = False
            RagioneSocialeDestinazione.Focus()
        End If

        If Commessa.Checked Then
            Intestatario.Font = New Font("Arial", 9, FontStyle.Regular)
            Intestatario.ForeColor = Color.DarkGray
            Destinazione.Font = New Font("Arial", 9, FontStyle.Regular)
            Destinazione.ForeColor = Color.DarkGray
            Commessa.Font = New Font("Arial", 9, FontStyle.Bold)
            Commessa.ForeColor = Color.FromArgb(64, 64, 64)
            GroupBoxIntestatario.Visible = False
            GroupBoxDestinazione.Visible = False
            GroupBoxCommessa.Visible = True
            CodiceCommessa.Focus()
        End If

    End Sub
    ''' <summary>
    ''' All three CheckedChanged handlers call the same refresh. When one change unchecks an option
    ''' and checks another, it can run once per event, and the last run reflects the final states.
    ''' </summary>
    Private Sub Intestatario_CheckedChanged(sender As Object, e As EventArgs) Handles Intestatario.CheckedChanged
        AggiornaSituazioneCheckIntestazione()
    End Sub
    Private Sub Destinazione_CheckedChanged(sender As Object, e As EventArgs) Handles Destinazione.CheckedChanged
        AggiornaSituazioneCheckIntestazione()
    End Sub
    Private Sub Commessa_CheckedChanged(sender As Object, e As EventArgs) Handles Commessa.CheckedChanged
        AggiornaSituazioneCheckIntestazione()
    End Sub
#End Region

End Class
