' Fills a customer-record report from two sources: each detail record's own destination fields,
' and control values read from F_SchedaAnagrafica when the group sections format. The detail
' handler merges up to seven destination parts into the single Destinazione box, joining only the
' non-empty parts. The group handlers copy captions, custom fields, payment, bank, credit and note
' values into report boxes as each section is laid out. They use the same joining rule, so a blank
' part never leaves a stray separator.
Partial Public Class StampaSchedaAnagrafica
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Runs once per detail record. Example: name "Name", address "Street 1", CAP "00100", town
    ''' "Town" and the rest blank give "Name - Street 1 / 00100 - Town".
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Hidden again at the start of each record, so the label does not stay visible after a
        ' preferred destination has printed.
        LabelDestinazionePredefinita.Visible = False

        ' Seeding with the name means a blank name leaves the text empty, so the next non-empty
        ' part starts the text with no leading separator.
        Destinazione.Text = RagioneSocialeDestinazione.Text

        If RagioneSocialeDestinazione.Text <> "" Then
            Destinazione.Text = RagioneSocialeDestinazione.Text
        End If

        If IndirizzoDestinazione.Text <> "" Then
            If Destinazione.Text <> "" Then
                Destinazione.Text = Destinazione.Text & " - " & IndirizzoDestinazione.Text
            Else
                Destinazione.Text = IndirizzoDestinazione.Text
            End If
        End If

        ' The CAP is the only part joined with " / "; every other part uses " - ".
        If CapDestinazione.Text <> "" Then
            If Destinazione.Text <> "" Then
                Destinazione.Text = Destinazione.Text & " / " & CapDestinazione.Text
            Else
                Destinazione.Text = CapDestinazione.Text
            End If
        End If

        If ComuneDestinazione.Text <> "" Then
            If Destinazione.Text <> "" Then
                Destinazione.Text = Destinazione.Text & " - " & ComuneDestinazione.Text
            Else
                Destinazione.Text = ComuneDestinazione.Text
            End If
        End If

        If ProvinciaDestinazione.Text <> "" Then
            If Destinazione.Text <> "" Then
                Destinazione.Text = Destinazione.Text & " - " & ProvinciaDestinazione.Text
            Else
                Destinazione.Text = ProvinciaDestinazione.Text
            End If
        End If

        If StatoDestinazione.Text <> "" Then
            If Destinazione.Text <> "" Then
                Destinazione.Text = Destinazione.Text & " - " & StatoDestinazione.Text
            Else
                Destinazione.Text = StatoDestinazione.Text
            End If
        End If

        If TelefonoDestinazione.Text <> "" Then
            If Destinazione.Text <> "" Then
                Destinazione.Text = Destinazione.Text & " - " & TelefonoDestinazione.Text
            Else
                Destinazione.Text = TelefonoDestinazione.Text
            End If
        End If

        ' Only the exact string "1" shows the label; any other value, including blank, keeps it
        ' hidden.
        If DestinazionePredefinita.Text = "1" Then
            LabelDestinazionePredefinita.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Captions are upper-cased, while the nine field values are copied unchanged and in matching
    ''' order.
    ''' </summary>
    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeaderCampiAggiuntivi.Format
        LabelCampo1.Text = UCase(F_SchedaAnagrafica.LabelCampo1.Text)
        LabelCampo2.Text = UCase(F_SchedaAnagrafica.LabelCampo2.Text)
        LabelCampo3.Text = UCase(F_SchedaAnagrafica.LabelCampo3.Text)
        LabelCampo4.Text = UCase(F_SchedaAnagrafica.LabelCampo4.Text)
        LabelCampo5.Text = UCase(F_SchedaAnagrafica.LabelCampo5.Text)
        LabelCampo6.Text = UCase(F_SchedaAnagrafica.LabelCampo6.Text)
        LabelCampo7.Text = UCase(F_SchedaAnagrafica.LabelCampo7.Text)
        LabelCampo8.Text = UCase(F_SchedaAnagrafica.LabelCampo8.Text)
        LabelCampo9.Text = UCase(F_SchedaAnagrafica.LabelCampo9.Text)

        Campo1.Text = F_SchedaAnagrafica.Campo1.Text
        Campo2.Text = F_SchedaAnagrafica.Campo2.Text
        Campo3.Text = F_SchedaAnagrafica.Campo3.Text
        Campo4.Text = F_SchedaAnagrafica.Campo4.Text
        Campo5.Text = F_SchedaAnagrafica.Campo5.Text
        Campo6.Text = F_SchedaAnagrafica.Campo6.Text
        Campo7.Text = F_SchedaAnagrafica.Campo7.Text
        Campo8.Text = F_SchedaAnagrafica.Campo8.Text
        Campo9.Text = F_SchedaAnagrafica.Campo9.Text

    End Sub

    ''' <summary>
    ''' Bank and agency are joined with " / ", and so are IBAN and BIC. Example: bank "B1" and
    ''' agency "A2" give "B1 / A2". If both are blank, the box is never assigned and keeps whatever
    ''' text it already had.
    ''' </summary>
    Private Sub GroupHeaderPagamentoeBanca_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeaderPagamentoeBanca.Format

        Pagamento.Text = F_SchedaAnagrafica.Pagamento.Text

        Sconti.Text = F_SchedaAnagrafica.ScontoTEXT.Text

        Listino.Text = F_SchedaAnagrafica.Listino.Text

        CodiceIva.Text = F_SchedaAnagrafica.CodiceIva.Text

        If F_SchedaAnagrafica.Banca.Text <> "" Then
            BancaAgenzia.Text = F_SchedaAnagrafica.Banca.Text
        End If

        If F_SchedaAnagrafica.Agenzia.Text <> "" Then
            If BancaAgenzia.Text <> "" Then
                BancaAgenzia.Text = BancaAgenzia.Text & " / " & F_SchedaAnagrafica.Agenzia.Text
            Else
                BancaAgenzia.Text = F_SchedaAnagrafica.Agenzia.Text
            End If
        End If

        If F_SchedaAnagrafica.Iban.Text <> "" Then
            IbanBic.Text = F_SchedaAnagrafica.Iban.Text
        End If

        If F_SchedaAnagrafica.Bic.Text <> "" Then
            If IbanBic.Text <> "" Then
                IbanBic.Text = IbanBic.Text & " / " & F_SchedaAnagrafica.Bic.Text
            Else
                IbanBic.Text = F_SchedaAnagrafica.Bic.Text
            End If
        End If

        NotaBanca.Text = F_SchedaAnagrafica.NoteBanca.Text

        ' The associated bank pair follows the same join rule but writes to its own boxes.
        If F_SchedaAnagrafica.BancaAssociata.Text <> "" Then
            BancaAgenziaAssociata.Text = F_SchedaAnagrafica.BancaAssociata.Text
        End If

        If F_SchedaAnagrafica.AgenziaAssociata.Text <> "" Then
            If BancaAgenziaAssociata.Text <> "" Then
                BancaAgenziaAssociata.Text = BancaAgenziaAssociata.Text & " / " & F_SchedaAnagrafica.AgenziaAssociata.Text
            Else
                BancaAgenziaAssociata.Text = F_SchedaAnagrafica.AgenziaAssociata.Text
            End If
        End If

        If F_SchedaAnagrafica.IbanAssociata.Text <> "" Then
            IbanBicAssociata.Text = F_SchedaAnagrafica.IbanAssociata.Text
        End If

        If F_SchedaAnagrafica.BicAssociata.Text <> "" Then
            If IbanBicAssociata.Text <> "" Then
                IbanBicAssociata.Text = IbanBicAssociata.Text & " / " & F_SchedaAnagrafica.BicAssociata.Text
            Else
                IbanBicAssociata.Text = F_SchedaAnagrafica.BicAssociata.Text
            End If
        End If

        ' The euro sign is appended only to a non-empty amount, so a blank credit line never
        ' prints a lone " €".
        If F_SchedaAnagrafica.ImportoFido.Text <> "" Then
            Fido.Text = F_SchedaAnagrafica.ImportoFido.Text & " €"
        End If

        NoteFido.Text = F_SchedaAnagrafica.NoteFido.Text


    End Sub

    ''' <summary>
    ''' The footer is made visible only when the note has text. When the note is blank, the handler
    ''' changes neither the visibility nor the Note box.
    ''' </summary>
    Private Sub GroupFooter5_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter5.Format

        If F_SchedaAnagrafica.Note.Text <> "" Then

            GroupFooter5.Visible = True

            Note.Text = F_SchedaAnagrafica.Note.Text

        End If

    End Sub

End Class
