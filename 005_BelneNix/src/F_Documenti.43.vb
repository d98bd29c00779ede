' Fills the customer fields of the document form from the g_…QRCode globals and keeps this year's
' Enasarco and withholding (ritenuta) totals for the chosen customer. It also handles the Enasarco
' reference date, the placeholder labels laid over the address fields and the keyboard path from
' field to field. CalcolaEnasarcoAnagrafica and CalcolaRitenutaAnagrafica query earlier documents
' and store the result in TotaleEnasarcoAnnoAnagrafica and TotaleRitenutaAnnoAnagrafica.
' AggiornaEnasarcoAnagrafica and AggiornaRitenutaAnagrafica then add the current document's amount
' to those stored values, so each Calcola call must run before its Aggiorna partner. Every text
' change in the customer fields sets Modificato.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports BelneNix.ClassTabellaParametriDocumenti
Imports BelneNix.ClassTabellaLibera
Imports BelneNix.ClassTabellaCodiciIva
Imports BelneNix.ClassTabellaDocumenti
Imports BelneNix.ClassTabellaParametri
Imports System.Drawing.Printing
Imports System.Xml.Xsl
Imports System.Drawing.Drawing2D
Imports BelneNix.ClassTabellaAnagrafica
Imports BelneNix.ClassTabellaMovimentiDiMagazzino
Imports BelneNix.ClassTabellaArticoli
Imports BelneNix.ClassTabellaDettagliDocumenti
Imports BelneNix.ClassTabellaVettori
Imports BelneNix.ClassTabellaRemoteConnection

Partial Public Class F_Documenti
    Inherits Form

    ''' <summary>
    ''' Any customer already loaded is reset first. If the VAT number matches a stored record, the
    ''' user may load it, but the name, address and tax code are then overwritten with the QR values
    ''' anyway.
    ''' </summary>
    Public Sub CaricaDatiQRCodeInCampi()

        ' With no VAT number the method returns and leaves every field untouched.
        If g_PartitaIvaQRCode = "" Then Exit Sub

        If Val(IndiceAnagrafica.Text) <> 0 Then
            ' Calls the reset button's handler directly, passing an empty string as the sender and
            ' AcceptButton as the event argument.
            ResetCampiAnagrafica_Click("", AcceptButton)
        End If

        If g_PartitaIvaQRCode <> "" Then
            PartitaIva.Text = g_PartitaIvaQRCode
            If CercaAnagraficaDa("PartitaIva") Then
                If MsgBox("La partita iva corrisponde ad un'anagrafica esistente, caricarla?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
                    CaricaDatiAnagrafica("PartitaIva")
                End If
            End If
        End If

        ' NonAggiornareAnagrafica is True only while the following assignments run and is cleared
        ' again before focus moves.
        NonAggiornareAnagrafica = True

        RagioneSociale.Text = g_RagioneSocialeQRCode
        Indirizzo.Text = g_IndirizzoQRCode
        Cap.Text = g_CapQRCode
        Comune.Text = g_ComuneQRCode
        Provincia.Text = g_ProvinciaQRCode
        CodiceFiscale.Text = g_CodiceFiscaleQRCode

        ' The recipient code and PEC are replaced only when the QR value is non-empty, so values
        ' from a just-loaded record survive when the QR lacks them.
        If g_CodiceDestinatarioQRCode <> "" Then CodiceUfficio.Text = g_CodiceDestinatarioQRCode
        If g_PECQRCode <> "" Then PEC.Text = g_PECQRCode

        NonAggiornareAnagrafica = False

        CodiceFiscale.Focus()
    End Sub
    ''' <summary>
    ''' Sums, for this customer, the Enasarco amount (TotaleImponibileEnasarco / 100 *
    ''' PercentualeCalcoloEnasarco) of enabled documents with the same reference year that come
    ''' strictly before this one. Credit-creating document types add and all others subtract.
    ''' Example: an invoice with 1000 at 8.5 gives 85, and a debit-type document with 200 at 8.5
    ''' gives -17, so the total is 68. The labels are written here only for an unsaved customer;
    ''' otherwise AggiornaEnasarcoAnagrafica writes them.
    ''' </summary>
    Public Sub CalcolaEnasarcoAnagrafica()

        ' The early exit comes before the total is reset, so TotaleEnasarcoAnnoAnagrafica keeps
        ' its previous value.
        If NonFareSelectChangeTipoDocumento = True Then Exit Sub

        Dim TTemp As String
        Dim cmd As New MySqlCommand
        Dim Lettore As MySqlDataReader

        'ISTRUZIONE SQL per recuperare il limite delle provvigioni

        TotaleEnasarcoAnnoAnagrafica = 0
        ' A customer without an index has no history, so the label shows zero for the document's
        ' year.
        If Val(IndiceAnagrafica.Text) = 0 Then
            LabelCalcoloEnasarco.Text = "Provvigioni del " & DateValue(DataDocumento.Text).Year & " »"
            LabelCalcoloEnasarcoImporto.Text = FormatNumber(TotaleEnasarcoAnnoAnagrafica, g_DecimaliValuta) & " €"
            Exit Sub
        End If

        TTemp = DateValue(DataRiferimentoEnasarco.Text).Year

        ' An earlier document is one with an earlier date, or the same date and a lower number.
        ' Dates and the number are built into the text, and only the customer code is a parameter.
        g_Comando = "Select SUM(IF(TabellaParametriDocumenti.CreaCredito = 1, (TotaleImponibileEnasarco / 100) * PercentualeCalcoloEnasarco, ((TotaleImponibileEnasarco / 100) * PercentualeCalcoloEnasarco) * -1)) as SommaDiTotaleImponibileEnasarco From TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento where AbilitaEnasarco = 1 and (DataDocumento < '" &
            ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) &
            "' or (DataDocumento = '" &
            ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) &
            "' and NumeroDocumento < " &
            Val(NumeroDocumento.Text) &
            ")) and year(DataRiferimentoEnasarco) = '" &
            DateValue(DataRiferimentoEnasarco.Text).Year &
            "' and CodiceAnagrafica = @CodiceAnagrafica "

        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        cmd.Parameters.AddWithValue("@CodiceAnagrafica", CodiceAnagrafica.Text)

        ' The reader uses the shared ConnessioneDB, and MySqlClient allows only one open reader
        ' per connection, so it must be closed before any other command runs there.
        Lettore = cmd.ExecuteReader

        If Lettore.HasRows Then

            Lettore.Read()

            ' SUM over no matching rows yields NULL, which is stored as zero.
            If Not IsDBNull(Lettore("SommaDiTotaleImponibileEnasarco")) Then
                TotaleEnasarcoAnnoAnagrafica = Lettore("SommaDiTotaleImponibileEnasarco")
            Else
                TotaleEnasarcoAnnoAnagrafica = 0
            End If
        End If

        Lettore.Close()

    End Sub
    ''' <summary>
    ''' Adds the current document's own Enasarco amount to the stored total from earlier documents.
    ''' Example: 68 + 500 / 100 * 8.5 = 110.5 for a credit document, or 68 - 42.5 = 25.5 for a debit
    ''' one. If neither option is checked, the amount label is left as it was.
    ''' </summary>
    Public Sub AggiornaEnasarcoAnagrafica()

        If Not IsDateCris(DataDocumento.Text) Or Not IsDateCris(DataRiferimentoEnasarco.Text) Then Exit Sub

        LabelCalcoloEnasarco.Text = "Tot. Cliente al " & DateValue(DataRiferimentoEnasarco.Text) & " »"

        If CreaCredito.Checked Then
            LabelCalcoloEnasarcoImporto.Text = FormatNumber(TotaleEnasarcoAnnoAnagrafica + (ConvertiInNumeroPerDB(TotaleImponibileEnasarco.Text) / 100) * ConvertiInNumero(PercentualeCalcoloEnasarco.Text), g_DecimaliValuta)
        End If

        If CreaDebito.Checked Then
            LabelCalcoloEnasarcoImporto.Text = FormatNumber(TotaleEnasarcoAnnoAnagrafica - (ConvertiInNumeroPerDB(TotaleImponibileEnasarco.Text) / 100) * ConvertiInNumero(PercentualeCalcoloEnasarco.Text), g_DecimaliValuta)
        End If

    End Sub
    ''' <summary>
    ''' Sums the withholding of enabled documents for this customer from 1 January of the document's
    ''' year up to and including its date, skipping every document with the same number. Credit
    ''' types count positive and others negative, and the sum is then negated. Example: credit
    ''' documents of 100 and 50 plus a debit document of 30 give SUM 120, so -120 is stored.
    ''' </summary>
    Public Sub CalcolaRitenutaAnagrafica()

        ' As for Enasarco, the early exit leaves the previous total in place.
        If NonFareSelectChangeTipoDocumento = True Then Exit Sub

        Dim TTemp As String
        Dim cmd As New MySqlCommand
        Dim Lettore As MySqlDataReader

        TotaleRitenutaAnnoAnagrafica = 0

        If Val(IndiceAnagrafica.Text) = 0 Then
            LabelCalcoloRitenuta.Text = "Ritenute del " & DateValue(DataDocumento.Text).Year & " »"
            LabelCalcoloRitenutaImporto.Text = FormatNumber(TotaleRitenutaAnnoAnagrafica, g_DecimaliValuta) & " €"
            Exit Sub
        End If

        ' The document year builds the 01/01/year lower bound of the range.
        TTemp = DateValue(DataDocumento.Text).Year

        g_Comando = "Select SUM(IF(TabellaParametriDocumenti.CreaCredito = 1, TotaleRitenuta, TotaleRitenuta * -1)) as SommaDiTotaleRitenuta From TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento where AbilitaRitenuta = 1 and DataDocumento <= '" &
            ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) &
            "' and DataDocumento >= '" &
            ConvertiInDataPerDBMySQL(DateValue("01/01/" & TTemp)) &
            "' and NumeroDocumento <> " &
            Val(NumeroDocumento.Text) &
            " and CodiceAnagrafica = @CodiceAnagrafica"

        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        cmd.Parameters.AddWithValue("@CodiceAnagrafica", CodiceAnagrafica.Text)

        Lettore = cmd.ExecuteReader

        If Lettore.HasRows Then
            Lettore.Read()

            If Not IsDBNull(Lettore("SommaDiTotaleRitenuta")) Then
                ' The sign is flipped so that withholdings on credit documents are shown as
                ' negative amounts.
                TotaleRitenutaAnnoAnagrafica = Lettore("SommaDiTotaleRitenuta") * -1
            Else
                TotaleRitenutaAnnoAnagrafica = 0
            End If
        End If

        Lettore.Close()

    End Sub
    ''' <summary>
    ''' Continues the negative convention. With a stored -120 and a current withholding of 40, a
    ''' credit document shows -120 + 40 * -1 = -160, while a debit document shows -120 - (40 * -1) =
    ''' -80.
    ''' </summary>
    Public Sub AggiornaRitenutaAnagrafica()

        If Not IsDateCris(DataDocumento.Text) Then Exit Sub

        LabelCalcoloRitenuta.Text = "Ritenute al " & DateValue(DataDocumento.Text) & " »"

        If CreaCredito.Checked Then
            LabelCalcoloRitenutaImporto.Text = FormatNumber(TotaleRitenutaAnnoAnagrafica + ConvertiInNumeroPerDB(TotaleRitenuta.Text) * -1, g_DecimaliValuta)
        End If

        If CreaDebito.Checked Then
            LabelCalcoloRitenutaImporto.Text = FormatNumber(TotaleRitenutaAnnoAnagrafica - ConvertiInNumeroPerDB(TotaleRitenuta.Text) * -1, g_DecimaliValuta)
        End If

    End Sub
    ''' <summary>
    ''' The calendar is seeded with the current reference date, or with the document date when the
    ''' field holds no valid date. F_Calendario returns its choice through g_DataSelezionata, and
    ''' nothing happens if the date is unchanged.
    ''' </summary>
    Private Sub DataRiferimentoEnasarco_DoubleClick(sender As Object, e As EventArgs) Handles DataRiferimentoEnasarco.DoubleClick
        If Not IsDateCris(DataRiferimentoEnasarco.Text) Then
            g_DataSelezionata = DataDocumento.Text
        Else
            g_DataSelezionata = DataRiferimentoEnasarco.Text
        End If

        F_Calendario.ShowDialog()

        If g_DataSelezionata <> DataRiferimentoEnasarco.Text Then
            ' Assigning the text also raises DataRiferimentoEnasarco_TextChanged, which repeats
            ' the percentage lookup and CalcolaTotali when AbilitaEnasarco is enabled. Only this
            ' path also recomputes the customer's Enasarco total.
            DataRiferimentoEnasarco.Text = g_DataSelezionata

            Dim DataRiferimento As Date = DateValue(DataRiferimentoEnasarco.Text)

            Dim year As Integer = DataRiferimento.Year

            ' ValorizzaVariabiliEnasarco sets g_EnasarcoProposto and
            ' g_PercentualeCalcoloEnasarcoProposto for the given year, and they are copied into
            ' the fields next.
            ValorizzaVariabiliEnasarco(year.ToString)

            PercentualeEnasarco.Text = g_EnasarcoProposto
            PercentualeCalcoloEnasarco.Text = g_PercentualeCalcoloEnasarcoProposto

            CalcolaEnasarcoAnagrafica()
            CalcolaTotali()
        End If
    End Sub
    ''' <summary>
    ''' Any key released in the field only shows a message, so the date is meant to change through
    ''' the calendar on double-click.
    ''' </summary>
    Private Sub DataRiferimentoEnasarco_KeyUp(sender As Object, e As KeyEventArgs) Handles DataRiferimentoEnasarco.KeyUp
        MsgBox("Doppio click per modificare la data!", MsgBoxStyle.Information)
    End Sub

    Private Sub DataRiferimentoEnasarco_LostFocus(sender As Object, e As EventArgs) Handles DataRiferimentoEnasarco.LostFocus
    End Sub


    ''' <summary>
    ''' Refreshes the proposed percentages and totals only when AbilitaEnasarco is enabled and the
    ''' text is a valid date. The document is marked modified in every case.
    ''' </summary>
    Private Sub DataRiferimentoEnasarco_TextChanged(sender As Object, e As EventArgs) Handles DataRiferimentoEnasarco.TextChanged
        If AbilitaEnasarco.Enabled Then
            If IsDateCris(DataRiferimentoEnasarco.Text) Then
                ValorizzaVariabiliEnasarco(DateValue(DataRiferimentoEnasarco.Text).Year.ToString)
                PercentualeEnasarco.Text = g_EnasarcoProposto
                PercentualeCalcoloEnasarco.Text = g_PercentualeCalcoloEnasarcoProposto
                CalcolaTotali()
            End If
        End If
        Modificato = True
    End Sub

    ''' <summary>
    ''' Returns True when any one of four settings differs from the plain layout: ModelloX checked,
    ''' a totals section or document model other than "Standard", or a print format other than "A4 -
    ''' Completo". With no As clause the function returns Object, holding a Boolean.
    ''' </summary>
    Public Function EnasarcoNonCompatibileConLeConfigurazioniDellaTipologiaDiDocumento()
        Dim NonCompatibile = False
        If ModelloX.Checked Or SezioneTotaliInStampa.Text <> "Standard" Or ModelloDocumento.Text <> "Standard" Or FormatoStampa.Text <> "A4 - Completo" Then NonCompatibile = True
        Return NonCompatibile
    End Function
    ''' <summary>
    ''' Each customer field has a label laid over it that shows only while the field is empty and
    ''' unfocused. Clicking the label hides it and moves focus into the field, GotFocus hides it and
    ''' selects the text, and LostFocus and TextChanged show it again when the field is empty.
    ''' </summary>
    Private Sub LabelCodiceAnagrafica_Click(sender As Object, e As EventArgs) Handles LabelCodiceAnagrafica.Click
        LabelCodiceAnagrafica.Visible = False
        CodiceAnagrafica.Focus()

    End Sub
    Private Sub CodiceAnagrafica_GotFocus(sender As Object, e As EventArgs) Handles CodiceAnagrafica.GotFocus
        LabelCodiceAnagrafica.Visible = False
        If CodiceAnagrafica.Text <> "" Then CodiceAnagrafica.SelectAll()

    End Sub
    Private Sub CodiceAnagrafica_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress
        ' When the pressed character equals NumColArticolo, the record is looked up by code, but
        ' only if Indice is zero, and focus then moves on to the name field.
        If Asc(e.KeyChar) = NumColArticolo Then
            If Val(Indice.Text) = 0 Then
                CaricaDatiAnagrafica("Codice")
            End If

            RagioneSociale.Focus()
        End If
        ' Swallows the NumColArticolo character so it is not inserted into the text, and the other
        ' field handlers do the same.
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub

    Private Sub CodiceAnagrafica_LostFocus(sender As Object, e As EventArgs) Handles CodiceAnagrafica.LostFocus

        If CodiceAnagrafica.Text = "" Then
            LabelCodiceAnagrafica.Visible = True
        Else
            LabelCodiceAnagrafica.Visible = False
        End If

    End Sub

    Private Sub CodiceAnagrafica_TextChanged(sender As Object, e As EventArgs) Handles CodiceAnagrafica.TextChanged
        Modificato = True
        ' The Focused test keeps the label hidden while the user is clearing the field, so it
        ' reappears only when the field is cleared by code.
        If CodiceAnagrafica.Text = "" And Not CodiceAnagrafica.Focused Then
            LabelCodiceAnagrafica.Visible = True
        Else
            LabelCodiceAnagrafica.Visible = False
        End If

    End Sub
    Private Sub LabelRagioneSociale_Click(sender As Object, e As EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub

    Private Sub RagioneSociale_GotFocus(sender As Object, e As EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False
        ' Entering the name also hides the customer info box.
        GroupBoxInfoAnagrafica.Visible = False
        If RagioneSociale.Text <> "" Then RagioneSociale.SelectAll()
    End Sub

    Private Sub RagioneSociale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RagioneSociale.KeyPress
        If Asc(e.KeyChar) = NumColArticolo Then
            Indirizzo.Focus()
        End If

        ' NumColNumeroLotto closes the whole form, but only when g_AperturaConInvio is set.
        If Asc(e.KeyChar) = NumColNumeroLotto And g_AperturaConInvio Then
            Close()
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub

    Private Sub RagioneSociale_LostFocus(sender As Object, e As EventArgs) Handles RagioneSociale.LostFocus
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
        ' On leaving the name of an unsaved customer, ControllaEsistenzaAnagrafica is asked
        ' whether a matching record already exists.
        If RagioneSociale.Text <> "" And Val(IndiceAnagrafica.Text) = 0 Then
            ControllaEsistenzaAnagrafica(RagioneSociale.Text, CodiceAnagrafica.Text)
        End If

    End Sub

    Private Sub RagioneSociale_TextChanged(sender As Object, e As EventArgs) Handles RagioneSociale.TextChanged
        Modificato = True
        If RagioneSociale.Text = "" And Not RagioneSociale.Focused Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub
    Private Sub LabelIndirizzo_Click(sender As Object, e As EventArgs) Handles LabelIndirizzo.Click
        LabelIndirizzo.Visible = False
        Indirizzo.Focus()
    End Sub

    Private Sub Indirizzo_GotFocus(sender As Object, e As EventArgs) Handles Indirizzo.GotFocus
        LabelIndirizzo.Visible = False
        If Indirizzo.Text <> "" Then Indirizzo.SelectAll()
    End Sub

    Private Sub Indirizzo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Indirizzo.KeyPress
        If Asc(e.KeyChar) = NumColArticolo Then
            Cap.Focus()
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub

    Private Sub Indirizzo_LostFocus(sender As Object, e As EventArgs) Handles Indirizzo.LostFocus
        If Indirizzo.Text = "" Then
            LabelIndirizzo.Visible = True
        Else
            LabelIndirizzo.Visible = False
        End If
    End Sub

    Private Sub Indirizzo_TextChanged(sender As Object, e As EventArgs) Handles Indirizzo.TextChanged
        Modificato = True
        If Indirizzo.Text = "" And Not Indirizzo.Focused Then
            LabelIndirizzo.Visible = True
        Else
            LabelIndirizzo.Visible = False
        End If
    End Sub
    Private Sub LabelCap_Click(sender As Object, e As EventArgs) Handles LabelCap.Click
        LabelCap.Visible = False
        Cap.Focus()
    End Sub

    Private Sub Cap_GotFocus(sender As Object, e As EventArgs) Handles Cap.GotFocus
        LabelCap.Visible = False
        If Cap.Text <> "" Then Cap.SelectAll()
    End Sub

    ''' <summary>
    ''' When a matching town is shown, NumColArticolo copies the found postcode, town and province
    ''' and jumps straight to Stato, skipping Comune and Provincia. The values are uppercased when
    ''' the address was typed all in capitals, so "VIA ROMA" gives an uppercase town.
    ''' </summary>
    Private Sub Cap_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Cap.KeyPress
        If Asc(e.KeyChar) = NumColArticolo Then
            If ComuneTrovato.Visible Then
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
                Stato.Focus()
            Else
                Comune.Focus()
            End If
        End If

        ' NumColNumeroLotto closes the suggestions without copying anything and goes to Comune.
        If Asc(e.KeyChar) = NumColNumeroLotto Then
            ChiudiCampiRiceraComuni()
            Comune.Focus()
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub

    Private Sub Cap_LostFocus(sender As Object, e As EventArgs) Handles Cap.LostFocus
        If Cap.Text = "" Then
            LabelCap.Visible = True
        Else
            LabelCap.Visible = False
        End If

        ' Leaving the postcode field closes any open town suggestions.
        If CapTrovato.Visible = True Then ChiudiCampiRiceraComuni()
    End Sub


    Private Sub Cap_TextChanged(sender As Object, e As EventArgs) Handles Cap.TextChanged
        Modificato = True
        If Cap.Text = "" And Not Cap.Focused Then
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
        If Comune.Text <> "" Then Comune.SelectAll()
    End Sub

    Private Sub Comune_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Comune.KeyPress
        If Asc(e.KeyChar) = NumColArticolo Then
            Provincia.Focus()
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub

    Private Sub Comune_LostFocus(sender As Object, e As EventArgs) Handles Comune.LostFocus
        If Comune.Text = "" Then
            LabelComune.Visible = True
        Else
            LabelComune.Visible = False
        End If

        ' A shown suggestion is accepted on leaving the town only when both postcode and province
        ' are empty, so values the user typed are never overwritten.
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
        If Comune.Text = "" And Not Comune.Focused Then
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
        If Provincia.Text <> "" Then Provincia.SelectAll()
    End Sub

    Private Sub Provincia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Provincia.KeyPress
        If Asc(e.KeyChar) = NumColArticolo Then
            Stato.Focus()

        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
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
        If Provincia.Text = "" And Not Provincia.Focused Then
            LabelProvincia.Visible = True
        Else
            LabelProvincia.Visible = False
        End If
    End Sub
    Private Sub LabelNazione_Click(sender As Object, e As EventArgs) Handles LabelNazione.Click
        LabelNazione.Visible = False
        Stato.Focus()
    End Sub

    Private Sub Stato_GotFocus(sender As Object, e As EventArgs) Handles Stato.GotFocus
        LabelNazione.Visible = False
        If Stato.Text <> "" Then Stato.SelectAll()
    End Sub

    Private Sub Stato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Stato.KeyPress
        If Asc(e.KeyChar) = NumColArticolo Then

            ' PartitaIva is moved to PosizioneNascosta when it is not in use, and in that case
            ' focus goes straight to CodiceFiscale.
            If PartitaIva.Location <> PosizioneNascosta Then
                PartitaIva.Focus()
            Else
                CodiceFiscale.Focus()
            End If
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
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
        If Stato.Text = "" And Not Stato.Focused Then
            LabelNazione.Visible = True
        Else
            LabelNazione.Visible = False
        End If
    End Sub

    Private Sub LabelPartitaIva_Click(sender As Object, e As EventArgs) Handles LabelPartitaIva.Click
        LabelPartitaIva.Visible = False
        PartitaIva.Focus()
    End Sub

    Private Sub PartitaIva_GotFocus(sender As Object, e As EventArgs) Handles PartitaIva.GotFocus
        ' Restores a white background, since the field may have been coloured by earlier checks.
        PartitaIva.BackColor = Color.White
        LabelPartitaIva.Visible = False
        If PartitaIva.Text <> "" Then PartitaIva.SelectAll()
    End Sub

    Private Sub PartitaIva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PartitaIva.KeyPress
        If Asc(e.KeyChar) = NumColArticolo Then
            ' Same existing-record check as the QR path, but only for an unsaved customer with a
            ' non-empty VAT number. Focus moves to CodiceFiscale whatever the user answers.
            If Val(IndiceAnagrafica.Text) = 0 And PartitaIva.Text <> "" Then
                If CercaAnagraficaDa("PartitaIva") Then
                    If MsgBox("La partita iva corrisponde ad un'anagrafica esistente, caricarla?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
                        CaricaDatiAnagrafica("PartitaIva")
                    End If
                End If
            End If
            CodiceFiscale.Focus()
        End If

        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub

End Class
