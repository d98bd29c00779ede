' Handles the electronic-invoice export of the document form and the entry of the customer's
' surname, first name and document reference. InviaFatturaElettronica_Click checks the header
' fields and grid rows in a fixed order and may offer split payment. It reloads the document if it
' was changed, picks a VAT code for descriptive rows and then opens F_EsportazioneInvioXML
' modally, passing the document index through a global. The name and reference handlers set
' Modificato, and the export reads it. Customer search runs through F_CercaInGriglia via globals,
' and placeholder labels cover the name fields while they are empty.
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    'INFORMAZIONI PER ESPORTAZIONE FORMATO ELETTRONICO-----------------
    Dim Modificato As Boolean
    ''' <summary>
    ''' Used in the KeyPress handlers as the character code of Enter (13), not as a column index.
    ''' </summary>
    Public Const NumColArticolo As Integer = 13
    Public TipoAnagrafica As String
    Dim CaricamentoDocumentoInCorso As Boolean
    ''' <summary>
    ''' Reset to False at each export click and set to True only for non-simplified invoices that
    ''' contain at least one partially filled row.
    ''' </summary>
    Public EsportaInXMLRigheDescrittive As Boolean ' variabile globale che dipende dall'esportazione, cosi in fase di generazione xml si sa se inserire o meno
    ' le descrizioni nullo
    Public CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive As String
    ''' <summary>
    ''' Set to True just before F_DatiCombo is shown for document references.
    ''' </summary>
    Public AggiornaRiferimenti As Boolean

    'Verifica se il documento ha un iva con natura N2, N3 o N6 che non è più valida dopo il 31-12-2020
    Public Function ClasseIvaNonPiuValida(ByVal CodiceIva As String) As Boolean
        Dim Valore As Boolean
        Dim Natura As String
        Dim ClasseIva As String

        ' Any nature other than N2, N3 or N6 returns False whatever the document date.
        Valore = False

        ClasseIva = TrovaClasseCodiceIva(CodiceIva)
        Natura = TrovaNaturaClasseIva(ClasseIva)

        If Natura = "N2" OrElse Natura = "N3" OrElse Natura = "N6" Then
            ' The comparison is strict. A document dated 31/12/2020 returns False, and one dated
            ' 01/01/2021 with nature N3 returns True.
            If DateValue(DataDocumento.Text) > DateValue("31/12/2020") Then
                Valore = True
            End If
        Else
            Valore = False
        End If

        Return Valore

    End Function

    'EVENTI DA LISTA SUB FUNCTION INIZIALIZZAZIONE

    Private Sub InviaFatturaElettronica_Click(sender As Object, e As EventArgs) Handles InviaFatturaElettronica.Click
        Dim RispostaMSGBOX As MsgBoxResult
        Dim i As Integer
        Dim EsportaXML As Boolean
        Dim RigheDescrizioneCConNoCodiceIva As Boolean
        Dim TrovataQuantitaNegativa As Boolean

        ' These two exits happen before the wait cursor is set, so the cursor needs no reset here.
        If g_TipoLicenza = "SollerixRead" Then MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation) : Exit Sub
        If g_BloccoFE Then MsgBox("Attenzione servizio di fatturazione elettronica non attivo!", vbExclamation) : Exit Sub

        EsportaXML = False
        RigheDescrizioneCConNoCodiceIva = False
        TrovataQuantitaNegativa = False

        ' The preview is switched off and pending UI messages are processed before the checks
        ' start.
        VisualizzaAnteprima.Checked = False
        Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor

        ' A nonzero adjustment amount blocks the export for every invoice type, not only the
        ' simplified one.
        If ConvertiInNumero(ImportoSottraiAggiungi.Text) <> 0 Then
            MsgBox("Attenzione, sono stati valorizzati dei campi non compatibili con la fatturazione elettronica, impossibile proseguire!", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The simplified format rejects withholding, Enasarco, expenses, collection costs,
        ' adjustments, totals over 400 and pension/contribution rows. Each rejection resets the
        ' cursor before it exits.
        If TipoFatturaElettronicaSemplificata.Checked = True Then

            If AbilitaRitenuta.Checked Then
                MsgBox("Attenzione, ritenuta d'acconto non prevista nel formato semplificato della fatturazione elettronica, impossibile inviare il documento!", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If AbilitaEnasarco.Checked Then
                MsgBox("Attenzione, contributo Enasarco non previsto nel formato semplificato della fatturazione elettronica, impossibile inviare il documento!", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If ConvertiInNumero(ImportoSpese.Text) <> 0 Then
                MsgBox("Attenzione, l'inserimento di spese non è previsto nel formato semplificato della fatturazione elettronica, impossibile inviare il documento!", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If ConvertiInNumero(ImportoSpeseIncasso.Text) <> 0 Then
                MsgBox("Attenzione, l'inserimento di spese di incasso non è previsto nel formato semplificato della fatturazione elettronica, impossibile inviare il documento!", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If ConvertiInNumero(ImportoSottraiAggiungi.Text) <> 0 Then
                MsgBox("Attenzione, l'inserimento di anticipazioni / incentivi non è previsto nel formato semplificato della fatturazione elettronica, impossibile inviare il documento!", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If ConvertiInNumero(TotaleDocumento.Text) > 400 Then
                MsgBox("Attenzione, il limite massimo di 400,00 € previsto per il formato semplificato della fatturazione elettronica è stato superato, impossibile inviare il documento!", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            'Se esistono nella griglia righe con campi Cassa o Inps positivi
            For i = 0 To Righe.RowCount - 2
                If UCase(Trim(Righe.Rows(i).Cells(0).FormattedValue)) = g_CodiceRigaRivalsaINPS Or UCase(Trim(Righe.Rows(i).Cells(0).FormattedValue)) = g_CodiceRigaContributoCassaPrevidenziale Then
                    MsgBox("Attenzione, l'inserimento dei contributi cassa / previdenziali non è previsto per il formato semplificato della fatturazione elettronica, impossibile inviare il documento!", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next i

        End If

        ' A single pass over the rows collects flags for later checks. Negative quantities, "#CC"
        ' rows and partially filled rows are only recorded here. A row with no description but
        ' full calculation fields, or a VAT nature that is no longer valid, stops the export at
        ' once.
        For i = 0 To Righe.RowCount - 2

            If ConvertiInNumero(Righe.Rows(i).Cells(3).FormattedValue) < 0 Then
                TrovataQuantitaNegativa = True
            End If

            If Righe.Rows(i).Cells(0).FormattedValue = "#CC" Then
                RigheDescrizioneCConNoCodiceIva = True
            End If

            ' A row counts as partially filled when it has at least one of description, quantity >
            ' 0, price > 0 or VAT code, but lacks another. Example: description "Note" with
            ' quantity 0 sets EsportaXML. A row with all four filled does not.
            If (Trim(Righe.Rows(i).Cells(1).FormattedValue) <> "" Or ConvertiInNumero(Righe.Rows(i).Cells(3).Value) > 0 Or ConvertiInNumero(Righe.Rows(i).Cells(4).Value) > 0) Or Righe.Rows(i).Cells(9).FormattedValue <> "" Then
                If (Trim(Righe.Rows(i).Cells(1).FormattedValue) = "" Or ConvertiInNumero(Righe.Rows(i).Cells(3).Value) <= 0 Or ConvertiInNumero(Righe.Rows(i).Cells(4).Value) = 0) Or Righe.Rows(i).Cells(9).FormattedValue = "" Then
                    EsportaXML = True
                End If
            End If


            If (Trim(Righe.Rows(i).Cells(1).FormattedValue) = "" And ConvertiInNumero(Righe.Rows(i).Cells(3).Value) > 0 And ConvertiInNumero(Righe.Rows(i).Cells(4).Value) > 0 And Righe.Rows(i).Cells(9).FormattedValue <> "") Then
                MsgBox("Attenzione, sono presenti righe in cui manca la descrizione ma sono presenti i campi di calcolo (Q.tà, Prezzo, Iva)." & vbCrLf & "Impossibile procedere!", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            Else

                ' Reached for every row not rejected above, including rows with an empty VAT code.
                If ClasseIvaNonPiuValida(Righe.Rows(i).Cells(9).FormattedValue) Then
                    MsgBox("Attenzione, sono presenti righe in cui è stata inserita una natura non più valida. Modificare la natura dell'aliquota """ & Righe.Rows(i).Cells(9).FormattedValue & """ nella ""Tabella Aliquote IVA""!", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

            End If
        Next


        ' Split payment is offered only when the office code is exactly six characters, split
        ' payment is still off and no "#CC" row was found.
        If Trim(CodiceUfficio.Text).Length = 6 And SplitPayment.Checked = False And RigheDescrizioneCConNoCodiceIva = False Then

            'PER DOCUMENTI CHE CONTENGONO UN UFFICIO DA PARTE DELLA PA CHIEDO SE POSSO AGGIUNGERE LO SPLITP PAYMENT
            RispostaMSGBOX = MsgBox("Attenzione, applicare lo Split Payment (scissione pagamenti)?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question)

            If RispostaMSGBOX = vbYes Then
                SplitPayment.Checked = True
                ' Totals are recalculated and the document marked as modified, so the
                ' save-and-reload step below also runs after a Yes.
                CalcolaTotali()
                Modificato = True
            End If

        End If

        If Modificato Then
            ' If VerificaModificato returns False the export is abandoned. Otherwise
            ' CaricaDocumento reloads the document before the remaining checks.
            If VerificaModificato() = False Then Me.Cursor = Cursors.Default : Exit Sub
            CaricaDocumento()
        End If

        If ModelloX.Checked = False Then
            ' With ModelloX unchecked, fewer than two grid rows means no row besides the last one,
            ' so export is refused.
            If Righe.RowCount < 2 Then
                MsgBox("Nessuna riga nel documento, impossibile esportare!", MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        If IvaInclusa.Checked Then
            MsgBox("Attenzione esportare una fattura con modalità ""Prezzi Iva Inclusa"" potrebbe comportare lo scarto da parte dello SdI a causa degli arrotondamenti degli importi non sempre compatibili!", MsgBoxStyle.Exclamation)
        End If

        ' The flag is raised only while ValorizzaVariabiliAnagrafica runs and is cleared right
        ' after it.
        CaricamentoDocumentoInCorso = True
        ValorizzaVariabiliAnagrafica()
        CaricamentoDocumentoInCorso = False

        'PER DOCUMENTI CREATI CON VERSIONI VECCHIE NEL DB NON C'E SCRITTO IL TIPO DI ANAGRAFICA
        If TipoAnagrafica = "" Then
            ' The checks run in sequence, so if more than one option were checked the last one,
            ' PubblicaAmministrazione, would win.
            If AziendaPrivata.Checked Then TipoAnagrafica = "AziendaPrivata"
            If UtentePrivato.Checked Then TipoAnagrafica = "UtentePrivato"
            If PubblicaAmministrazione.Checked Then TipoAnagrafica = "PubblicaAmministrazione"
        End If

        If GrigliaIvaDocumento.RowCount = 0 Then
            MsgBox("Attenzione, non è possibile esportare un documento vuoto!", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'SE DATI ACCOMPAGNATORI INSERITI PI CONTROLLO CHE LA DITTA ABBIA RAGIONE SOCIALVE E PARTITA IVA DEL VETTORE
        If DatiAccompagnatori.Checked = True Then
            ' The carrier VAT number is required only when transport data is enabled and a carrier
            ' name is filled in.
            If Trim(RagioneSocialeVettore.Text) <> "" Then
                If Trim(PartitaIvaVettore.Text) = "" Then
                    MsgBox("Attenzione, la partita iva del vettore è obbligatoria!", MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
        End If

        ' The negative-quantity flag from the row loop is checked only here, after the VAT summary
        ' and carrier checks.
        If TrovataQuantitaNegativa Then
            MsgBox("Attenzione, il documento non può contenere righe con quantità < di 0 (solo il prezzo può esser negativo)!", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        EsportaInXMLRigheDescrittive = False
        If TipoFatturaElettronicaSemplificata.Checked = False Then
            If EsportaXML = True Then
                'VUOL DIRE CHE IL CODICE IVA LO HO INSERITO A MANO, PERCHE' DOPO NON HO TROVATO RIGHE CON CONDIZIONE O ABBIAMO INSERITO DELLE RIGHE AL FONDO
                If GrigliaIvaDocumento.RowCount = 1 Then
                    CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive = GrigliaIvaDocumento.Rows(0).Cells(0).FormattedValue
                Else
                    ' Otherwise the first code whose value is 0 is taken. If none is 0, the loop
                    ' leaves the last row's code. Example: rows 22, 0, 10 give the 0 code; rows
                    ' 22, 10 give the 10 code.
                    For i = 0 To GrigliaIvaDocumento.RowCount - 1
                        If TrovaValoreCodiceIva(GrigliaIvaDocumento.Rows(i).Cells(0).FormattedValue) = 0 Then
                            CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive = GrigliaIvaDocumento.Rows(i).Cells(0).FormattedValue
                            Exit For
                        Else
                            CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive = GrigliaIvaDocumento.Rows(i).Cells(0).FormattedValue
                        End If
                    Next i
                End If
                EsportaInXMLRigheDescrittive = True
            End If
        End If

        On Error GoTo 0

        ' The document index is placed in the global before the export dialog is shown.
        g_IndiceFatturaDaEsportareInviare = Val(Indice.Text)
        F_EsportazioneInvioXML.ShowDialog()
        ' Disposing the default instance means the next export opens a new form instance.
        F_EsportazioneInvioXML.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub LabelProgressivoFE_TextChanged(sender As Object, e As EventArgs) Handles LabelProgressivoFE.TextChanged
        AggiornaLabelInvioFE()
    End Sub


    Public Sub AggiornaLabelInvioFE()

        ' Three states: a progressive sent marker means sent to SdI (green), a progressive alone
        ' means exported (gray), and no progressive clears the label.
        If Trim(LabelProgressivoFE.Text) <> "" Then
            If Trim(LabelProgressivoInvioFEInviato.Text) <> "" Then
                LabelStatoFE.Text = "XML Inviato Sdi"
                LabelStatoFE.ForeColor = Color.Green
            Else
                LabelStatoFE.Text = "XML Esportato"
                LabelStatoFE.ForeColor = Color.Gray
            End If

        Else
            LabelStatoFE.Text = ""
            LabelStatoFE.ForeColor = Color.Gray
        End If

    End Sub


    Private Sub ApriRiferimenti_CheckedChanged(sender As Object, e As EventArgs) Handles ApriRiferimenti.CheckedChanged

        ' Errors are ignored only around the Dispose, so a fresh F_DatiCombo default instance is
        ' used each time.
        On Error Resume Next
        F_DatiCombo.Dispose()
        On Error GoTo 0

        F_DatiCombo.LabelTitolo.Text = "Riferimenti Documenti"
        ' The global identifies the calling combo while the dialog is open and is cleared once the
        ' dialog closes.
        g_RiferimentoCombo = "F_Documenti_ComboRiferimentoDocumento"
        AggiornaRiferimenti = True
        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)
        g_RiferimentoCombo = ""

    End Sub

    Private Sub ComboRiferimentoDocumento_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboRiferimentoDocumento.KeyDown
        If e.KeyCode = Keys.Delete Then
            ComboRiferimentoDocumento.Text = ""
        End If


    End Sub

    Private Sub ComboRiferimentoDocumento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboRiferimentoDocumento.KeyPress
        ' Backspace (8) clears the text and every other character is swallowed. The combo can only
        ' be filled by selection and emptied by Backspace or Delete.
        Select Case Asc(e.KeyChar)
            Case Is = 8
                ComboRiferimentoDocumento.Text = ""
            Case Else
                e.Handled = True
        End Select

    End Sub

    Private Sub ComboRiferimentoDocumento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboRiferimentoDocumento.SelectedIndexChanged
        Modificato = True
    End Sub


    Private Sub ComboRiferimentoDocumento_TextChanged(sender As Object, e As EventArgs) Handles ComboRiferimentoDocumento.TextChanged
        ' Only the empty case changes the background, back to white.
        If ComboRiferimentoDocumento.Text = "" Then
            ComboRiferimentoDocumento.BackColor = Color.White
        Else
        End If
    End Sub

    Private Sub CercaAnagrafica_Click(sender As Object, e As EventArgs) Handles CercaAnagrafica.Click
        ' The result globals are reset first, so a nonzero g_IndiceRicercato after the dialog can
        ' only come from a selection made in it.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = "" : g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = "" : g_Descrizione4Ricercata = ""

        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"

        ' The search seed prefers company name, then surname, then first name. If all three are
        ' empty, the global keeps its current value, which the KeyDown handlers below may have
        ' set.
        If RagioneSociale.Text <> "" Then
            g_StringaDaCercareInGriglia_FormCercaInGriglia = RagioneSociale.Text
        ElseIf Cognome.Text <> "" Then
            g_StringaDaCercareInGriglia_FormCercaInGriglia = Cognome.Text
        ElseIf Nome.Text <> "" Then
            g_StringaDaCercareInGriglia_FormCercaInGriglia = Nome.Text
        End If

        F_CercaInGriglia.ShowDialog()

        ' Cleared after the dialog so a later search does not start from this text.
        g_StringaDaCercareInGriglia_FormCercaInGriglia = "" ' Reimposto la variabile che rimane sempre memorizzata.
        If g_IndiceRicercato <> 0 Then
            ' The old customer fields are cleared, the selected index is set and the data is
            ' loaded by index. The cursor then moves to the first column of the grid's last row.
            PulisciCampiAnagrafica()
            IndiceAnagrafica.Text = g_IndiceRicercato ' Il Change della "Combo Lista" scatena la ricerca anagrafiche.
            CaricaDatiAnagrafica("Indice")
            Righe.Focus()
            Righe.CurrentCell = Righe.Item(0, Righe.RowCount - 1)
        End If


    End Sub

    Private Sub RagioneSociale_KeyDown(sender As Object, e As KeyEventArgs) Handles RagioneSociale.KeyDown
        g_StringaDaCercareInGriglia_FormCercaInGriglia = RagioneSociale.Text
        If e.KeyCode = Keys.F4 Then
            ' F4 opens the customer search. The arguments passed are not used by the handler.
            CercaAnagrafica_Click("", AcceptButton)
        End If
    End Sub

    Private Sub Cognome_KeyDown(sender As Object, e As KeyEventArgs) Handles Cognome.KeyDown
        g_StringaDaCercareInGriglia_FormCercaInGriglia = Cognome.Text
        If e.KeyCode = Keys.F4 Then
            CercaAnagrafica_Click("", AcceptButton)
        End If
    End Sub

    Private Sub Nome_KeyDown(sender As Object, e As KeyEventArgs) Handles Nome.KeyDown
        g_StringaDaCercareInGriglia_FormCercaInGriglia = Nome.Text
        If e.KeyCode = Keys.F4 Then
            CercaAnagrafica_Click("", AcceptButton)
        End If
    End Sub

    Private Sub LabelCognome_Click(sender As Object, e As EventArgs) Handles LabelCognome.Click
        ' The label acts as a placeholder over the empty field. Clicking it hides it and moves
        ' focus to the field behind.
        LabelCognome.Visible = False
        Cognome.Focus()
    End Sub

    Private Sub Cognome_GotFocus(sender As Object, e As EventArgs) Handles Cognome.GotFocus
        LabelCognome.Visible = False
        If Cognome.Text <> "" Then Cognome.SelectAll()
    End Sub

    Private Sub Cognome_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Cognome.KeyPress
        Select Case Asc(e.KeyChar)
            Case Is = NumColArticolo ' "Invio  = 13"
                Nome.Focus()
        End Select
        ' Only Enter is marked as handled; other keys pass through to the field.
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub

    Private Sub Cognome_LostFocus(sender As Object, e As EventArgs) Handles Cognome.LostFocus

        ' The placeholder shows again when focus leaves an empty field.
        If Cognome.Text = "" Then
            LabelCognome.Visible = True
        Else
            LabelCognome.Visible = False
        End If
    End Sub

    Private Sub Cognome_TextChanged(sender As Object, e As EventArgs) Handles Cognome.TextChanged
        Modificato = True

        ' The placeholder is shown only when the field is empty and does not have focus, so
        ' clearing it while typing keeps the label hidden.
        If Cognome.Text = "" And Not Cognome.Focused Then
            LabelCognome.Visible = True
        Else
            LabelCognome.Visible = False
        End If

    End Sub

    Private Sub LabelNome_Click(sender As Object, e As EventArgs) Handles LabelNome.Click
        LabelNome.Visible = False
        Nome.Focus()
    End Sub

    Private Sub Nome_GotFocus(sender As Object, e As EventArgs) Handles Nome.GotFocus
        LabelNome.Visible = False
        If Nome.Text <> "" Then Nome.SelectAll()
    End Sub

    Private Sub Nome_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Nome.KeyPress
        Select Case Asc(e.KeyChar)
            Case Is = NumColArticolo ' "Invio  = 13"
                Indirizzo.Focus()
        End Select
        e.Handled = Convert.ToInt32(e.KeyChar) = NumColArticolo
    End Sub

    Private Sub Nome_LostFocus(sender As Object, e As EventArgs) Handles Nome.LostFocus

        If Nome.Text = "" Then
            LabelNome.Visible = True
        Else
            LabelNome.Visible = False
        End If

        ' Runs only when both names are filled and no customer index is loaded (Val gives 0). It
        ' passes "surname first name" together with the customer code.
        If Trim(Cognome.Text) <> "" And Trim(Nome.Text) <> "" And Val(IndiceAnagrafica.Text) = 0 Then
            ControllaEsistenzaAnagrafica(Trim(Cognome.Text) & " " & Trim(Nome.Text), CodiceAnagrafica.Text)
        End If

    End Sub

    Private Sub Nome_TextChanged(sender As Object, e As EventArgs) Handles Nome.TextChanged
        Modificato = True

        ' Same placeholder rule as for the surname: visible only when empty and not focused.
        If Nome.Text = "" And Not Nome.Focused Then
            LabelNome.Visible = True
        Else
            LabelNome.Visible = False
        End If

    End Sub

End Class
