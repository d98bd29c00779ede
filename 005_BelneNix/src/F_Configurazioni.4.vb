' Validates and prepares the company configuration form, loads its combo lists and draws a live
' preview of the printed document header. ControllaCampi is meant to be called before saving: it
' stops at the first invalid field, and it relies on CaricaEsempiFont having already marked an
' unusable font in the preview labels. Load fills the controls with the NonCaricareEsempiFont flag
' raised, then clears it and draws the preview once. Load also resets Modificato, which
' Chiudi_Click consults before closing. Activated reloads the assignee combo only while the shared
' AggiornaComboIncaricati flag is set.
Imports System.IO

Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every check passes. Each failing check shows a message, sets False
    ''' and exits, so only the first problem is reported. Under On Error Resume Next a statement
    ''' that throws is skipped and the result stays True unless a check already cleared it. On
    ''' success it also writes default values into some fields, which the save then picks up.
    ''' </summary>
    Public Function ControllaCampi() As Boolean

        On Error Resume Next

        ControllaCampi = True

        ' The password is optional. An empty or blank one skips the length rule, but a non-blank
        ' one is counted with its spaces: "abc" fails, while "abcd" passes.
        If Trim(PasswordProgramma.Text) <> "" Then
            If PasswordProgramma.TextLength < 4 Then
                MsgBox("Attenzione, la password deve essere composta da almeno 4 caratteri.", MsgBoxStyle.Critical)
                ControllaCampi = False
                Exit Function
            End If
        End If

        ' Both sides are trimmed, so a blank password with a blank confirmation passes, and
        ' trailing spaces alone never cause a mismatch.
        If Trim(PasswordProgramma.Text) <> Trim(ConfermaPasswordProgramma.Text) Then
            MsgBox("Attenzione, i campi PASSWORD e CONFERMA PASSWORD dell'amministratore devono essere valorizzati nello stesso modo.", MsgBoxStyle.Critical)
            ControllaCampi = False
            Exit Function
        End If

        If Trim(RagioneSociale.Text) = "" Then
            MsgBox("Attenzione, la ragione sociale è obbligatoria.", MsgBoxStyle.Critical)
            ControllaCampi = False
            RagioneSociale.Focus()
            Exit Function
        End If

        If Trim(Indirizzo.Text) = "" Then
            MsgBox("Attenzione, l'indirizzo è obbligatorio.", MsgBoxStyle.Critical)
            ControllaCampi = False
            Indirizzo.Focus()
            Exit Function
        End If

        If Trim(Cap.Text) = "" Then
            MsgBox("Attenzione, il cap è obbligatorio.", MsgBoxStyle.Critical)
            ControllaCampi = False
            Cap.Focus()
            Exit Function
        End If

        If Trim(Comune.Text) = "" Then
            MsgBox("Attenzione, il comune è obbligatorio.", MsgBoxStyle.Critical)
            ControllaCampi = False
            Comune.Focus()
            Exit Function
        End If

        ' The province must be exactly two characters and must pass
        ' FunzioniGenerali.ControllaCorrettezzaProvincia. The general tab is selected first so
        ' that Focus reaches the field even when another tab is showing.
        If Trim(Provincia.Text) = "" Or Provincia.TextLength <> 2 Or FunzioniGenerali.ControllaCorrettezzaProvincia(Provincia.Text) = False Then
            MsgBox("Attenzione, inserire correttamente la provincia (es. RM).", MsgBoxStyle.Critical)
            ControllaCampi = False
            TabControl1.SelectedTab = TabGenerale
            Provincia.Focus()
            Exit Function
        End If

        If Trim(PIva.Text) = "" Then
            MsgBox("Attenzione, la partita iva è obbligatoria.", MsgBoxStyle.Critical)
            ControllaCampi = False
            PIva.Focus()
            Exit Function
        End If

        ' CaricaEsempiFont writes this exact text into the preview labels when it cannot build the
        ' chosen font. Comparing against it is how a bad font choice blocks the save.
        If EsempioRagioneSociale.Text = "Carattere Non Supportato" Or EsempioRighe.Text = "Carattere Non Supportato" Then
            MsgBox("Attenzione, alcuni font scelti non sono supportati, è necessario modificarli!", MsgBoxStyle.Critical)
            ControllaCampi = False
            Exit Function
        End If

        ' Question and answer must be filled together or left empty together. Either one-sided
        ' case shows the same message.
        If Trim(DomandaRecuperoPassword.Text) <> "" And Trim(RispostaRecuperoPassword.Text) = "" Then
            MsgBox("Attenzione, la domanda e la risposta per il recupero password devono essere entrambe valorizzati!", MsgBoxStyle.Critical)
            ControllaCampi = False
            Exit Function
        ElseIf Trim(DomandaRecuperoPassword.Text) = "" And Trim(RispostaRecuperoPassword.Text) <> "" Then
            MsgBox("Attenzione, la domanda e la risposta per il recupero password devono essere entrambe valorizzati!", MsgBoxStyle.Critical)
            ControllaCampi = False
            Exit Function
        End If

        If Trim(DomandaRecuperoPassword.Text) <> "" Then
            If Len(DomandaRecuperoPassword.Text) < 4 Then
                MsgBox("Attenzione, la domanda non può essere composta da meno di 4 caratteri!", MsgBoxStyle.Critical)
                ControllaCampi = False
                Exit Function
            End If
        End If

        If Trim(RispostaRecuperoPassword.Text) <> "" Then
            If Len(Trim(RispostaRecuperoPassword.Text)) < 4 Then
                MsgBox("Attenzione, la risposta non può essere composta da meno di 4 caratteri!", MsgBoxStyle.Critical)
                ControllaCampi = False
                Exit Function
            End If
        End If

        ' When a withholding tax or Enasarco amount is proposed but its calculation percentage is
        ' zero or less, the percentage is filled in as 100. For example, withholding "20" with
        ' percentage "0" saves as 20 at 100.
        If ConvertiInNumero(RitenutaAccontoProposta.Text) > 0 Then
            If ConvertiInNumero(PercentualeCalcoloRitenutaProposta.Text) <= 0 Then PercentualeCalcoloRitenutaProposta.Text = "100"
        End If

        If ConvertiInNumero(EnasarcoProposto.Text) > 0 Then
            If ConvertiInNumero(PercentualeCalcoloEnasarcoProposto.Text) <= 0 Then PercentualeCalcoloEnasarcoProposto.Text = "100"
        End If

        ' The recipient code is optional, but when present its length must equal the control's
        ' MaxLength exactly. That MaxLength also supplies the number shown in the message.
        If Trim(CodiceUfficio.Text) <> "" Then
            If CodiceUfficio.TextLength <> CodiceUfficio.MaxLength Then
                MsgBox("Attenzione, l'identificativo aziendale per la fattura elettronica (codice destinatario) dev'esser composto da " & CodiceUfficio.MaxLength & " caratteri!", MsgBoxStyle.Critical)
                ControllaCampi = False
                Exit Function
            End If
        End If

        ' A non-blank alternative mail client path must name an existing file. A directory path
        ' fails File.Exists.
        If Trim(PercorsoAlternativoClientDiPosta.Text) <> "" Then
            If File.Exists(Trim(PercorsoAlternativoClientDiPosta.Text)) = False Then
                MsgBox("Attenzione, il percorso alternativo del client di posta inserito non è valido!", MsgBoxStyle.Critical)
                ControllaCampi = False
                Exit Function
            End If
        End If

        If Trim(EmailAziendaleRicevuteInterventi.Text) <> "" Then
            If FormatoEmailCorretto(Trim(EmailAziendaleRicevuteInterventi.Text)) = False Then
                MsgBox("Attenzione, email per copia ricevuta interventi non valida!", MsgBoxStyle.Critical)
                ControllaCampi = False
                Exit Function
            End If
        End If

        ' Empty decimal settings for incoming price and quantity are saved as 6.
        If DecimaliPrezzoIngresso.Text = "" Then DecimaliPrezzoIngresso.Text = "6"

        If DecimaliQtaIngresso.Text = "" Then DecimaliQtaIngresso.Text = "6"

        On Error GoTo 0

    End Function

    ''' <summary>
    ''' With unsaved changes, VerificaModificato decides. A False result cancels the close and keeps
    ''' the form open.
    ''' </summary>
    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        If Modificato = True Then If VerificaModificato() = False Then Exit Sub
        Me.Close()
    End Sub

    ''' <summary>
    ''' The assignee combo is rebuilt on activation only when the flag was raised, and the flag is
    ''' cleared so later activations skip the reload.
    ''' </summary>
    Private Sub F_Configurazioni_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If AggiornaComboIncaricati = True Then
            CaricaComboIncaricati()
            AggiornaComboIncaricati = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the Enasarco option onto the first-start form. Errors are ignored so that this step
    ''' can never stop the form from closing.
    ''' </summary>
    Private Sub F_Configurazioni_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next
        F_PrimoAvvio.Enasarco.Visible = AbilitaGestioneEnasarco.Checked
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' The order matters here. NonCaricareEsempiFont is raised before the loaders, so any
    ''' CaricaEsempiFont call during loading only resets colours. The preview is drawn once after
    ''' all fields are filled.
    ''' </summary>
    Private Sub F_Configurazioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Configurazioni"
        Dim RuntimeTooltip As New ToolTip()
        RuntimeTooltip.SetToolTip(Me.ImpostaParametriDefault, "Imposta i parametri di default (font, colori, dimensioni...)")
        RuntimeTooltip.SetToolTip(Me.CodiceUfficio, "Codice destinatario aziendale per la fattura elettronica")
        GrigliaUtenti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaUtenti.DefaultCellStyle.ForeColor = Color.Black
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        GrigliaEnasarco.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaEnasarco.DefaultCellStyle.ForeColor = Color.Black
        PasswordProgramma.PasswordChar = "*"c
        ConfermaPasswordProgramma.PasswordChar = "*"c
        PasswordUtente.PasswordChar = "*"c
        ConfermaPasswordUtente.PasswordChar = "*"c
        TipoCassaINPSFatturaPA.Text = "TC22 - INPS"
        NonCaricareEsempiFont = True
        CaricaStampanti()
        CaricaFont()
        CaricaConfigurazioni()
        CaricaMagazzini()
        CaricaComboIncaricati()
        AggiornaGrigliaUtenti()
        AggiornaGrigliaEnasarco()
        PulisciCampiEnasarco()
        AggiornaGrigliaUtentiDispositiviMobili()
        PIva.Enabled = False

        NonCaricareEsempiFont = False
        CaricaEsempiFont()

        ' The commitment group is shown only when the stored VAT number equals one of three listed
        ' values. Otherwise it is hidden and its option is forced off.
        If g_PartitaIvaInseritaInConfigurazioni = "02466360167" Or g_PartitaIvaInseritaInConfigurazioni = "01999590688" Or g_PartitaIvaInseritaInConfigurazioni = "01803840683" Then
            GroupBoxImpegnato.Visible = True
        Else
            GroupBoxImpegnato.Visible = False
            AbilitaGestioneImpegnato.Checked = False
        End If

        ' Cleared last so that values written by the loaders do not count as user edits when
        ' Chiudi_Click checks.
        Modificato = False

    End Sub

    ''' <summary>
    ''' Both combos start with a blank entry and then receive codes and descriptions in the same
    ''' order. A given index therefore refers to the same warehouse in each list.
    ''' </summary>
    Public Sub CaricaMagazzini()

        On Error Resume Next

        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()
        Magazzino.Text = ""
        Magazzino.Items.Clear()
        CodiceMagazzino.Items.Add("")
        Magazzino.Items.Add("")

        If g_EsistenzaPiuMagazzini = True Then
            ' Reads at most rows 1 to 20 of VMagazzini and stops at the first row with an empty
            ' code. Rows after a gap are never listed.
            For i As Integer = 1 To 20
                If VMagazzini(i, 1) <> "" Then
                    CodiceMagazzino.Items.Add(VMagazzini(i, 1))
                    Magazzino.Items.Add(VMagazzini(i, 2))
                Else
                    Exit For
                End If
            Next i
        Else
            ' With a single warehouse, the only entry besides the blank one comes from the global
            ' code and description.
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Adds the name of each installed font family to both font combos. Nothing is cleared first.
    ''' </summary>
    Public Sub CaricaFont()

        On Error Resume Next

        Dim fontInstallati As New System.Drawing.Text.InstalledFontCollection
        Dim families() As System.Drawing.FontFamily = fontInstallati.Families

        For Each famiglia As System.Drawing.FontFamily In families
            FontRagioneSociale.Items.Add(famiglia.Name)
            FontRighe.Items.Add(famiglia.Name)
        Next

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Rebuilds both preview labels from the current field values. A failure while styling the
    ''' company name goes to Errore, and a failure in the address block goes to Errore2.
    ''' </summary>
    Public Sub CaricaEsempiFont()

        On Error GoTo Errore

        EsempioRagioneSociale.ForeColor = Color.Black
        EsempioRighe.ForeColor = Color.Black

        ' During Load only the colours are reset here. The text and fonts are left untouched until
        ' the flag is cleared.
        If NonCaricareEsempiFont = True Then
            Exit Sub
        End If

        Dim Carattere As Single
        ' Val yields 0 for an empty or non-numeric size. A Font with size 0 throws, so an empty
        ' size also ends in the "Carattere Non Supportato" state.
        Carattere = Val(DimensioneCarattereRagioneSocialeInStampa.Text)
        EsempioRagioneSociale.Text = ConvertiInStringa2(Trim(RagioneSociale.Text))
        ' The four italic/bold combinations are mutually exclusive, so exactly one branch sets the
        ' font.
        If RagioneSocialeInCorsivo.Checked = False And RagioneSocialeGrassetto.Checked = False Then
            EsempioRagioneSociale.Font = New Font(FontRagioneSociale.Text, Carattere, FontStyle.Regular)
        End If
        If RagioneSocialeInCorsivo.Checked = True And RagioneSocialeGrassetto.Checked = False Then
            EsempioRagioneSociale.Font = New Font(FontRagioneSociale.Text, Carattere, FontStyle.Italic)
        End If
        If RagioneSocialeInCorsivo.Checked = False And RagioneSocialeGrassetto.Checked = True Then
            EsempioRagioneSociale.Font = New Font(FontRagioneSociale.Text, Carattere, FontStyle.Bold)
        End If
        If RagioneSocialeInCorsivo.Checked = True And RagioneSocialeGrassetto.Checked = True Then
            EsempioRagioneSociale.Font = New Font(FontRagioneSociale.Text, Carattere, FontStyle.Bold Or FontStyle.Italic)
        End If
        EsempioRagioneSociale.ForeColor = ColoreRagioneSociale.BackColor

        On Error GoTo Errore2

        Dim Carattere2 As Single
        Carattere2 = Val(DimensioneCarattereRigheInStampa.Text)

        ' With IT checked, "IT" is put in front of the VAT number, giving "P.Iva IT" followed by
        ' the number. Lines are separated by vbCrLf followed by vbCr.
        If IT.Checked = True Then
            EsempioRighe.Text = ConvertiInStringa2("" & Indirizzo.Text & " - " & Cap.Text & " " & Comune.Text & " (" & Provincia.Text & ") - " & Nazione.Text & vbCrLf & vbCr & "P.Iva IT" & PIva.Text & " - C.F. " & CodiceFiscale.Text & vbCrLf & vbCr & "" & Trim(Riga1.Text) & vbCrLf & vbCr & "" & Trim(Riga2.Text) & vbCrLf & vbCr & "" & Trim(Riga3.Text))
        Else
            EsempioRighe.Text = ConvertiInStringa2("" & Indirizzo.Text & " - " & Cap.Text & " " & Comune.Text & " (" & Provincia.Text & ") - " & Nazione.Text & vbCrLf & vbCr & "P.Iva " & PIva.Text & " - C.F. " & CodiceFiscale.Text & vbCrLf & vbCr & "" & Trim(Riga1.Text) & vbCrLf & vbCr & "" & Trim(Riga2.Text) & vbCrLf & vbCr & "" & Trim(Riga3.Text))
        End If

        If RigheInCorsivo.Checked = False And RigheGrassetto.Checked = False Then
            EsempioRighe.Font = New Font(FontRighe.Text, Carattere2, FontStyle.Regular)
        End If
        If RigheInCorsivo.Checked = True And RigheGrassetto.Checked = False Then
            EsempioRighe.Font = New Font(FontRighe.Text, Carattere2, FontStyle.Italic)
        End If
        If RigheInCorsivo.Checked = False And RigheGrassetto.Checked = True Then
            EsempioRighe.Font = New Font(FontRighe.Text, Carattere2, FontStyle.Bold)
        End If
        If RigheInCorsivo.Checked = True And RigheGrassetto.Checked = True Then
            EsempioRighe.Font = New Font(FontRighe.Text, Carattere2, FontStyle.Bold Or FontStyle.Italic)
        End If
        EsempioRighe.ForeColor = ColoreRighe.BackColor
        LineaIntestazione.BackColor = ColoreLinea.BackColor
        If VisualizzaLineaInStampa.Checked = False Then
            LineaIntestazione.Visible = False
        Else
            LineaIntestazione.Visible = True
        End If
        ' With the logo shown, the text starts at x 231 beside it. Without the logo it moves left
        ' by the logo width plus 10: a 100-pixel logo puts the labels at x 121 and the line at
        ' 124.
        If VisualizzaLogoInDocumenti.Checked = True Then
            EsempioRagioneSociale.Location = New Point(231, 33)
            EsempioRighe.Location = New Point(231, 76)
            LineaIntestazione.Location = New Point(234, 67)
        Else
            EsempioRagioneSociale.Location = New Point(231 - LogoAzienda.Width - 10, 33)
            EsempioRighe.Location = New Point(231 - LogoAzienda.Width - 10, 76)
            LineaIntestazione.Location = New Point(234 - LogoAzienda.Width - 10, 67)
        End If

        ' Full and standard logos follow their own option buttons. The full one is brought to the
        ' front so that it covers the standard one where they overlap.
        If VisualizzaLogoInDocumenti.Checked = False Then
            LogoAzienda.Visible = False
            LogoAziendaFull.Visible = False
        Else
            LogoAziendaFull.Visible = LogoFull.Checked
            LogoAzienda.Visible = LogoStandard.Checked
            LogoAziendaFull.BringToFront()
        End If

        On Error GoTo 0
        Exit Sub

' Marks the company-name preview in red with fixed Arial. Resume Next then continues after the
' statement that failed, so later lines still run.
Errore:
        EsempioRagioneSociale.Text = "Carattere Non Supportato"
        EsempioRagioneSociale.Font = New Font("Arial", 16, FontStyle.Bold)
        EsempioRagioneSociale.ForeColor = Color.Red
        Resume Next

' Does the same for the address block, using a smaller Arial.
Errore2:
        EsempioRighe.Text = "Carattere Non Supportato"
        EsempioRighe.Font = New Font("Arial", 9, FontStyle.Bold)
        EsempioRighe.ForeColor = Color.Red
        Resume Next

    End Sub

End Class
