' Records the current document's agent commission in TabellaMovimentiAgenti, prompts to save
' before the form closes, and marks the form as edited whenever a header, transport, carrier,
' customer, withholding or expense field changes. The many change handlers all set the shared
' Modificato flag, which Chiudi_Click reads to decide whether VerificaModificato must ask the user
' to save. RegistraDocumentoDaBanco drives a full create-load-save cycle for a document whose
' index arrives through g_IndiceDocumento. Two lookup functions read the stored row of the
' document in Indice so callers can compare it with what the form shows.
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

#End Region

#Region "Costanti pubbliche"

    ' Costanti per ovviare al nome delle colonne al variare della lingua visualizzata

#End Region

    ''' <summary>
    ''' Rebuilds the commission movement for the document in Indice: it deletes every existing
    ''' movement row for that document index and inserts at most one new row. The commission is
    ''' computed either row by row from the grid or from the document total, depending on ModelloX.
    ''' Nothing is touched when the existing movement is already paid.
    ''' </summary>
    Public Sub InserisciMovimentoInTabellaMovimentiAgenti()

        Dim Comando As New MySqlCommand
        Dim SommaImponibileRiga As Double
        Dim Riga As Integer
        Dim TotaleDocumentoIVAInclusa As Double
        Dim Imponibile As Double
        Dim ImponibileMaturatoSuProvvigioneRiga As Double
        Dim TotaleDocumento As Double
        Dim PercentualeAgente As Double
        Dim ImponibileAgente As Double
        Dim ImponibileImponibile As Double
        Dim ImponibileSpesePagamento As Double
        Dim ImponibileSpeseTrasporto As Double
        Dim StringaDescrizioneDocumento As String
        Dim StringaDescrizioneAgente As String
        Dim StringaDescrizioneAnagrafica As String
        Dim spese As Double
        Dim bollo As Double
        Dim acconto As Double
        Dim ImpNonScad As Double
        Dim AccontoInMovimentoAgente As Double


        ' When the helper reports a paid movement for this document, the whole routine is skipped,
        ' so a paid commission is never deleted or recalculated.
        Dim PagamentoDocumentoComePagato As Boolean = FunzioniGenerali.MovimentoProvvigioneAgenteEsistenteEPagato(Val(Indice.Text))
        If PagamentoDocumentoComePagato = True Then
        Else
            ' The delete runs before any agent check. With no agent selected, or with an unknown
            ' TipoPercentualeAgente, the old rows are removed and no new row is written.
            g_Comando = "DELETE from TabellaMovimentiAgenti where IndiceDocumento = " & Val(Indice.Text) & " "
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()

            ImponibileAgente = 0
            SommaImponibileRiga = 0

            ' An empty agent code means no commission row at all; the earlier delete still stands.
            Dim AgenteScelto As Boolean = Not CodiceAgente.Text = ""

            If AgenteScelto = True Then

                ' Calcolo dell'imponibile su cui viene calcolato l'agente

                If ModelloX.Checked = False Then
                    ' Loops over every grid row except the last one. Column 5 holds the agent
                    ' percentage of each row, so rows can carry different rates.
                    For Riga = 0 To Righe.RowCount - 2
                        PercentualeAgente = ConvertiInNumero(Righe.Rows(Riga).Cells(5).FormattedValue)
                        ' Without VAT included, the row total column is already net. With VAT
                        ' included, the separate net column is used and rounded to
                        ' g_DecimaliValuta decimals.
                        If IvaInclusa.Checked = False Then
                            Imponibile = ConvertiInNumero(Righe.Rows(Riga).Cells(NumColPrezzoTotale).FormattedValue)
                            SommaImponibileRiga = SommaImponibileRiga + Imponibile
                            ' Commission per row is net times percentage over 100. For example, a
                            ' net of 200 at 5 gives 200 / 100 * 5 = 10, added to ImponibileAgente.
                            ImponibileAgente = ImponibileAgente + (Imponibile / 100 * PercentualeAgente)
                        Else
                            ' Moltiplichiamo il prezzo totale dell'articolo senza IVA per la percentuale
                            Imponibile = (FormatNumber(ConvertiInNumero(Righe.Rows(Riga).Cells(NumColImponibile).FormattedValue), g_DecimaliValuta))
                            SommaImponibileRiga = SommaImponibileRiga + Imponibile
                            ' Here the running commission is rounded after every row, so the
                            ' result can differ from rounding once at the end. For example, two
                            ' rows of 0.333 each at 2 decimals give 0.33 + 0.33 = 0.66 rather than
                            ' 0.67.
                            ImponibileAgente = FormatNumber(ImponibileAgente + (Imponibile / 100 * PercentualeAgente), g_DecimaliValuta)
                        End If
                    Next
                Else
                    ' ModelloX uses one rate for the whole document: (total net minus collection
                    ' expenses) / 100 * PercentualeProvvigioneAgente. For example, (1000 - 20) /
                    ' 100 * 4 = 39.2. SommaImponibileRiga stays 0 on this path, so BaseDiCalcolo
                    ' is stored as 0.
                    ImponibileAgente = ((CalcolaTotaleImponibileOFT() - ConvertiInNumero(ImportoSpeseIncasso.Text)) / 100 * ConvertiInNumeroPerDB(PercentualeProvvigioneAgente.Text))
                End If

                ' The commission type decides how much is matured now. "Su fatturato" matures the
                ' full amount at once. "Al saldo del documento" matures it only when the payment
                ' code marks the document as paid, and 0 otherwise. Any other text leaves the
                ' routine after the delete, with no insert.
                If TipoPercentualeAgente.Text = "Su fatturato" Then
                    ImponibileMaturatoSuProvvigioneRiga = ImponibileAgente
                ElseIf TipoPercentualeAgente.Text = "Al saldo del documento" Then
                    ' The flag variable is reused here. Its earlier value, the paid-movement
                    ' check, has already been consumed above.
                    PagamentoDocumentoComePagato = FunzioniGenerali.PagamentoImpostaDocumentoComePagato(CodicePagamento.Text)
                    If PagamentoDocumentoComePagato = True Then
                        ImponibileMaturatoSuProvvigioneRiga = ImponibileAgente
                    Else
                        ImponibileMaturatoSuProvvigioneRiga = 0
                    End If
                Else
                    Exit Sub
                End If

                ' A document that creates a debit and is not from third parties flips the
                ' commission to negative, so 10 becomes -10. The matured amount is flipped only
                ' for "Su fatturato"; under "Al saldo del documento" it keeps its sign.
                If CreaDebito.Checked = True And DaTerzi.Checked = False Then
                    If TipoPercentualeAgente.Text = "Su fatturato" Then
                        ImponibileMaturatoSuProvvigioneRiga = ImponibileMaturatoSuProvvigioneRiga * -1
                    End If
                    ImponibileAgente = ImponibileAgente * -1
                End If

                ' All values are passed as parameters except ProvvigionePagata, which is always
                ' inserted as the literal 0, so a new movement starts unpaid.
                g_Comando = "INSERT INTO TabellaMovimentiAgenti (CodiceAgente, Agente, DescrizioneLungaAgente, IndiceDocumento, CodiceDocumento, TipoDocumento, " & _
                    " NumeroDocumento, SerieDocumento, DataDocumento, DescrizioneLungaDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, DescrizioneLungaCliente, Indirizzo, Cap, Comune, Provincia, " & _
                    " BaseDiCalcolo, Provvigione, ProvvigioneMaturata, ProvvigionePagata) "
                g_Comando = g_Comando & "VALUES ("
                g_Comando = g_Comando & "@CodiceAgente, @Agente, @DescrizioneLungaAgente, @IndiceDocumento, @CodiceDocumento, @TipoDocumento, "
                g_Comando = g_Comando & "@NumeroDocumento, @SerieDocumento, @DataDocumento, @DescrizioneLungaDocumento, @IndiceAnagrafica, @CodiceAnagrafica, @RagioneSociale, @DescrizioneLungaCliente, @Indirizzo, @Cap, @Comune, @Provincia, "
                g_Comando = g_Comando & "@BaseDiCalcolo, @Provvigione, @ProvvigioneMaturata, "
                g_Comando = g_Comando & "0 "
                g_Comando = g_Comando & ") "

                Comando.Parameters.Clear()
                Comando.Parameters.AddWithValue("@CodiceAgente", CodiceAgente.Text)
                Comando.Parameters.AddWithValue("@Agente", Agente.Text)
                Comando.Parameters.AddWithValue("@DescrizioneLungaAgente", CodiceAgente.Text & " - " & Agente.Text)
                Comando.Parameters.AddWithValue("@IndiceDocumento", Val(Indice.Text))
                Comando.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumento.Text)
                Comando.Parameters.AddWithValue("@TipoDocumento", TipoDocumento.Text)
                Comando.Parameters.AddWithValue("@NumeroDocumento", Val(NumeroDocumento.Text))
                Comando.Parameters.AddWithValue("@SerieDocumento", SerieDocumento.Text)
                ' DateValue parses the text of DataDocumento and raises an error if it is not a
                ' valid date, so the insert is never reached.
                Comando.Parameters.AddWithValue("@DataDocumento", ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)))
                ' Number and series are joined with no separator. For example, number 12 with
                ' series "A" gives "N°12A".
                Comando.Parameters.AddWithValue("@DescrizioneLungaDocumento", CodiceDocumento.Text & " - " & TipoDocumento.Text & " N°" & Val(NumeroDocumento.Text) & _
                                        SerieDocumento.Text & " del " & DateValue(DataDocumento.Text))

                Comando.Parameters.AddWithValue("@IndiceAnagrafica", Val(IndiceAnagrafica.Text))
                ' Customer columns are filled only when a customer index above 0 is present.
                ' Otherwise they are written as empty strings rather than with whatever text the
                ' fields still hold.
                If Val(IndiceAnagrafica.Text) > 0 Then
                    Comando.Parameters.AddWithValue("@CodiceAnagrafica", CodiceAnagrafica.Text)
                    Comando.Parameters.AddWithValue("@RagioneSociale", RagioneSociale.Text)
                    Comando.Parameters.AddWithValue("@DescrizioneLungaCliente", CodiceAnagrafica.Text & " - " & RagioneSociale.Text)
                    Comando.Parameters.AddWithValue("@Indirizzo", Indirizzo.Text)
                    Comando.Parameters.AddWithValue("@Cap", Cap.Text)
                    Comando.Parameters.AddWithValue("@Comune", Comune.Text)
                    Comando.Parameters.AddWithValue("@Provincia", Provincia.Text)
                Else
                    Comando.Parameters.AddWithValue("@CodiceAnagrafica", "")
                    Comando.Parameters.AddWithValue("@RagioneSociale", "")
                    Comando.Parameters.AddWithValue("@DescrizioneLungaCliente", "")
                    Comando.Parameters.AddWithValue("@Indirizzo", "")
                    Comando.Parameters.AddWithValue("@Cap", "")
                    Comando.Parameters.AddWithValue("@Comune", "")
                    Comando.Parameters.AddWithValue("@Provincia", "")
                End If

                Comando.Parameters.AddWithValue("@BaseDiCalcolo", SommaImponibileRiga)
                Comando.Parameters.AddWithValue("@Provvigione", ImponibileAgente)

                ' A matured amount of exactly 0, whether not yet due or a genuinely zero
                ' commission, is stored as NULL instead of 0.
                If ImponibileMaturatoSuProvvigioneRiga = 0 Then
                    Comando.Parameters.AddWithValue("@ProvvigioneMaturata", DBNull.Value)
                Else
                    Comando.Parameters.AddWithValue("@ProvvigioneMaturata", ImponibileMaturatoSuProvvigioneRiga)
                End If

                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDB
                Comando.ExecuteNonQuery()
                Comando.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the caller may go on closing or discarding. Yes saves and returns whether
    ''' the save completed. No returns True without saving. Cancel leaves the default False, so the
    ''' caller stops.
    ''' </summary>
    Public Function VerificaModificato() As Boolean
        Select Case MsgBox("Salvare le modifiche apportate?", vbYesNoCancel + vbQuestion)
            Case vbYes
                ' NoMSGConfermaOperazione suppresses the confirmation message only for this save
                ' and is reset straight after it.
                NoMSGConfermaOperazione = True
                SalvaDocumento_Click("", AcceptButton)
                NoMSGConfermaOperazione = False

                ' RegistrazioneCompletata is read after SalvaDocumento_Click returns, so a failed
                ' or refused save keeps the form open.
                If RegistrazioneCompletata = True Then
                    VerificaModificato = True
                Else
                    VerificaModificato = False
                End If

            Case vbNo
                VerificaModificato = True
            Case vbCancel
                ' Leaving without assigning keeps the Boolean default of False, which the caller
                ' treats as cancel.
                Exit Function
        End Select
    End Function

#Region "Ricerca campi documento"

    ''' <summary>
    ''' Each handler in this region only raises Modificato, which Chiudi_Click later reads to decide
    ''' whether to prompt for saving.
    ''' </summary>
    Private Sub CodiceDocumento_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceDocumento.TextChanged
        Modificato = True
    End Sub

    Private Sub TipoDocumento_TextChanged(sender As System.Object, e As System.EventArgs) Handles TipoDocumento.TextChanged
        Modificato = True
    End Sub

    ' Numero documento

    Private Sub NumeroDocumento_TextChanged(sender As System.Object, e As System.EventArgs) Handles NumeroDocumento.TextChanged
        Modificato = True
    End Sub

    ' Serie documento

    Private Sub SerieDocumento_TextChanged(sender As System.Object, e As System.EventArgs) Handles SerieDocumento.TextChanged
        Modificato = True
    End Sub

    ' Data documento

    Private Sub DataDocumento_TextChanged(sender As System.Object, e As System.EventArgs) Handles DataDocumento.TextChanged
        ' Beyond flagging the edit, a date change refreshes the numbering-year label, but only for
        ' a valid date. It then always refreshes the VAT settlement date, Enasarco and withholding
        ' fields, since these depend on the document date.
        Modificato = True
        If IsDateCris(DataDocumento.Text) = True Then
            AggiornaLabelAnnoNumerazione()
        End If
        AggiornaCampoDataLiquidazioneIva()
        AggiornaEnasarcoAnagrafica()
        AggiornaRitenutaAnagrafica()
    End Sub

    ' Riferimento

    Private Sub Riferimento_TextChanged(sender As System.Object, e As System.EventArgs) Handles Riferimento.TextChanged
        Modificato = True
    End Sub

    ' Data riferimento

    Private Sub DataRiferimento_TextChanged(sender As System.Object, e As System.EventArgs) Handles DataRiferimento.TextChanged
        ' The reference date also feeds the VAT settlement date, so it is refreshed on every
        ' change.
        Modificato = True
        AggiornaCampoDataLiquidazioneIva()
    End Sub

    ' Numero riferimento

    Private Sub NumeroRiferimento_TextChanged(sender As System.Object, e As System.EventArgs) Handles NumeroRiferimento.TextChanged
        Modificato = True
    End Sub

    ' Fatturato

    Private Sub Fatturato_MouseUp(sender As Object, e As MouseEventArgs) Handles Fatturato.MouseUp
        ' The flag is set on mouse release, so a toggle made with the keyboard or from code does
        ' not mark the form as modified.
        Modificato = True
    End Sub


    ' Codice banca associata

    Private Sub CodiceBancaAssociata_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceBanca.TextChanged
        Modificato = True
    End Sub

    ' Note documento

    Private Sub NoteDocumento_TextChanged(sender As System.Object, e As System.EventArgs) Handles NoteDocumento.TextChanged
        Modificato = True
    End Sub

    ' Dati inizio trasporto

    ' Trasporto a mezzo di

    Private Sub TrasportoAMezzoDi_TextChanged(sender As System.Object, e As System.EventArgs) Handles TrasportoAMezzoDi.TextChanged
        Modificato = True
    End Sub

    ' Data inizio trasporto

    Private Sub DataInizioTrasporto_TextChanged(sender As System.Object, e As System.EventArgs) Handles DataInizioTrasporto.TextChanged
        Modificato = True
    End Sub

    ' Ora inizio trasporto

    Private Sub OraInizioTrasporto_TextChanged(sender As System.Object, e As System.EventArgs) Handles OraInizioTrasporto.TextChanged
        Modificato = True
    End Sub

    ' Causale

    Private Sub Causale_TextChanged(sender As System.Object, e As System.EventArgs) Handles Causale.TextChanged
        Modificato = True
    End Sub

    ' Porto trasporto

    Private Sub Porto_TextChanged(sender As System.Object, e As System.EventArgs) Handles Porto.TextChanged
        Modificato = True
    End Sub

    ' Aspetto trasporto

    Private Sub Aspetto_TextChanged(sender As System.Object, e As System.EventArgs) Handles Aspetto.TextChanged
        Modificato = True
    End Sub


    ' Tipologia trasporto

    Private Sub Tipologia_TextChanged(sender As System.Object, e As System.EventArgs)
        ' This handler has no Handles clause, so it runs only if attached with AddHandler. The
        ' same holds for the other handlers below that lack one.
        Modificato = True
    End Sub

    ' Colli 

    Private Sub Colli_TextChanged(sender As System.Object, e As System.EventArgs) Handles Colli.TextChanged
        Modificato = True
    End Sub

    ' Peso

    Private Sub Peso_TextChanged(sender As System.Object, e As System.EventArgs) Handles Peso.TextChanged
        Modificato = True
    End Sub

    ' Data compilazione documento

    Private Sub DataCompilazione_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    ' Luogo carico trasporto

    Private Sub LuogoCarico_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    ' Luogo scarico

    Private Sub LuogoScarico_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    ' Compilatore documento

    Private Sub Compilatore_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    ' Luogo compilazione 

    Private Sub LuogoCompilazione_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    'Ragione sociale caricatore

    Private Sub RagioneSocialeCaricatore_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    'Dati caricatore

    Private Sub DatiCaricatore_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub
  
#End Region

#Region "Ricerca campi automezzo"


    '------------------------------------------------------
    '           2.1 - Automezzo
    '------------------------------------------------------

    ' Automezzo - Codice

    Private Sub CodiceAutomezzo_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceAutomezzo.TextChanged
        Modificato = True
    End Sub

    ' Automezzo - Descrizione

    Private Sub DescrizioneAutomezzo_TextChanged(sender As System.Object, e As System.EventArgs) Handles DescrizioneAutomezzo.TextChanged
        Modificato = True
    End Sub

    ' Automezzo - Modello

    Private Sub Modello_TextChanged(sender As System.Object, e As System.EventArgs) Handles Modello.TextChanged
        Modificato = True
    End Sub

    ' Automezzo - Targa

    Private Sub Targa_TextChanged(sender As System.Object, e As System.EventArgs) Handles Targa.TextChanged
        Modificato = True
    End Sub

    'Automezzo  -  Proprietario

    Private Sub Proprietario_TextChanged(sender As System.Object, e As System.EventArgs) Handles Proprietario.TextChanged
        Modificato = True
    End Sub

#End Region

#Region "Ricerca campi vettori"


    '------------------------------------------------------
    '           2.2 - Vettori
    '------------------------------------------------------

    ' Vettore - Codice anagrafica

    Private Sub CodiceVettore_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceVettore.TextChanged
        Modificato = True
    End Sub

    ' Vettore - Ragione sociale

    Private Sub RagioneSocialeVettore_TextChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSocialeVettore.TextChanged
        Modificato = True
    End Sub

    ' Vettore - Indirizzo

    Private Sub IndirizzoVettore_TextChanged(sender As System.Object, e As System.EventArgs) Handles IndirizzoVettore.TextChanged
        Modificato = True
    End Sub


    ' Vettore - Cap

    Private Sub CapVettore_TextChanged(sender As System.Object, e As System.EventArgs) Handles CapVettore.TextChanged
        Modificato = True
    End Sub

    ' Vettore - Comune

    Private Sub ComuneVettore_TextChanged(sender As System.Object, e As System.EventArgs) Handles ComuneVettore.TextChanged
        Modificato = True
    End Sub

    ' Vettore - Provincia

    Private Sub ProvinciaVettore_TextChanged(sender As System.Object, e As System.EventArgs) Handles ProvinciaVettore.TextChanged
        Modificato = True
    End Sub

    ' Vettore - Partita IVA

    Private Sub PartitaIvaVettore_TextChanged(sender As System.Object, e As System.EventArgs) Handles PartitaIvaVettore.TextChanged
        Modificato = True
    End Sub

    ' Vettore - Numero iscrizione albo

    Private Sub NumeroIscrizioneAlboVettore_TextChanged(sender As System.Object, e As System.EventArgs) Handles NumeroIscrizioneAlboVettore.TextChanged
        Modificato = True
    End Sub

#End Region
 
#Region "Ricerca campi committente"

    '------------------------------------------------------
    '           2.4 - Committente cliente
    '------------------------------------------------------

    ' Committente - Codice

    Private Sub CodiceCommittente_TextChanged(sender As System.Object, e As System.EventArgs)
        ' None of the customer-committente handlers has a Handles clause, so they mark the form as
        ' modified only if attached with AddHandler.
        Modificato = True
    End Sub

    ' Committente Ragione sociale

    Private Sub RagioneSocialeCommittente_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    ' Committente indirizzo

    Private Sub IndirizzoCommittente_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub


    ' Committente Cap

    Private Sub CapCommittente_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    ' Committente comune

    Private Sub ComuneCommittente_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    'Committente provincia

    Private Sub ProvinciaCommittente_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    ' Committenti - Partita IVA

    Private Sub PartitaIvaCommittente_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

    ' Committente - Codice fiscale

    Private Sub CodiceFiscaleCommittente_TextChanged(sender As System.Object, e As System.EventArgs)
        Modificato = True
    End Sub

#End Region
 
#Region "Ricerca campi calcolo ritenuta e enasarco"


    '------------------------------------------------------
    '           2.6 - Calcolo ritenuta
    '------------------------------------------------------


    ' Ritenuta - percentuale

    Private Sub PercentualeRitenuta_TextChanged(sender As System.Object, e As System.EventArgs) Handles PercentualeRitenuta.TextChanged
        Modificato = True
    End Sub

    ' Ritenuta - percentuale calcolo

    Private Sub PercentualeCalcoloRitenuta_TextChanged(sender As System.Object, e As System.EventArgs) Handles PercentualeCalcoloRitenuta.TextChanged
        Modificato = True
    End Sub

    ' Ritenuta - Totale

    Private Sub TotaleRitenuta_TextChanged(sender As System.Object, e As System.EventArgs) Handles TotaleRitenuta.TextChanged
        Modificato = True
    End Sub

    '------------------------------------------------------
    '           2.7 - Calcolo enasarco
    '------------------------------------------------------


    ' Enasarco - percentuale

    Private Sub PercentualeEnasarco_TextChanged(sender As System.Object, e As System.EventArgs) Handles PercentualeEnasarco.TextChanged
        Modificato = True
    End Sub

    ' Enasarco - percentuale calcolo

    Private Sub PercentualeCalcoloEnasarco_TextChanged(sender As System.Object, e As System.EventArgs) Handles PercentualeCalcoloEnasarco.TextChanged
        Modificato = True
    End Sub

    ' Enasarco - Totale

    Private Sub TotaleEnasarco_TextChanged(sender As System.Object, e As System.EventArgs) Handles TotaleEnasarco.TextChanged
        Modificato = True
    End Sub

#End Region

#Region "Ricerca campi spese incasso, bollo e acconto"


    '------------------------------------------------------
    '           2.8 - Spese incasso, bollo e acconto
    '------------------------------------------------------


    ' Spese incasso

    Private Sub ImportoSpese_TextChanged(sender As System.Object, e As System.EventArgs) Handles ImportoSpese.TextChanged
        ' The caption label acts as a placeholder. It shows only while the field is empty and not
        ' focused, and hides as soon as text exists or the field has focus.
        Modificato = True
        If ImportoSpese.Text = "" And ImportoSpese.Focused = False Then
            LabelImportoSpese.Visible = True
        Else
            LabelImportoSpese.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is bound to PagamentoAcconto.
    ''' </summary>
    Private Sub ContoAcconto_TextChanged(sender As System.Object, e As System.EventArgs) Handles PagamentoAcconto.TextChanged
        Modificato = True
    End Sub

    'Acconto

    Private Sub ImportoAcconto_TextChanged(sender As System.Object, e As System.EventArgs) Handles ImportoAcconto.TextChanged
        Modificato = True
        ' The same placeholder rule as for the expenses field applies to the advance amount.
        If ImportoAcconto.Text = "" And ImportoAcconto.Focused = False Then
            LabelImportoAcconto.Visible = True
        Else
            LabelImportoAcconto.Visible = False
        End If
    End Sub

    '   Bollo

    Private Sub ImportoBollo_TextChanged(sender As System.Object, e As System.EventArgs) Handles ImportoBollo.TextChanged
        Modificato = True
        ' The same placeholder rule applies to the stamp amount.
        If ImportoBollo.Text = "" And ImportoBollo.Focused = False Then
            LabelImportoBollo.Visible = True
        Else
            LabelImportoBollo.Visible = False
        End If
    End Sub

    Private Sub IvaBollo_TextChanged(sender As System.Object, e As System.EventArgs) Handles IvaBollo.TextChanged

        Modificato = True
    End Sub

#End Region


 

    ''' <summary>
    ''' Only a mouse click on this option marks the form as modified.
    ''' </summary>
    Private Sub NascondiScadenzeInStampa_MouseUp(sender As Object, e As MouseEventArgs) Handles NascondiScadenzeInStampa.MouseUp
        Modificato = True
    End Sub
 
    ''' <summary>
    ''' With On Error Resume Next active, any runtime error here, including one raised inside the
    ''' save prompt, skips to the next statement instead of stopping the close.
    ''' </summary>
    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click

        On Error Resume Next

        If Modificato = True Then
            ' False means the user cancelled or the save did not complete, so the form stays open.
            If VerificaModificato() = False Then Exit Sub
        End If

        Me.Close()

        On Error GoTo 0

    End Sub

 

 

    ''' <summary>
    ''' Creates, loads and saves a document whose index was left in g_IndiceDocumento, with the
    ''' registration confirmation message turned off for the whole cycle.
    ''' </summary>
    Public Sub RegistraDocumentoDaBanco()

        g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = True

        ' A new document is started first, so the loaded document overwrites a clean form rather
        ' than leftover state.
        NuovoDocumento_Click("", AcceptButton)
        Indice.Text = g_IndiceDocumento
        ' The global index is cleared at once so a later call does not load the same document
        ' again.
        g_IndiceDocumento = 0
        CaricaDocumento()
        ' Bank data is loaded after the document, because it relies on the fields CaricaDocumento
        ' has just filled.
        CaricaDatiBancari()
        ' The VAT settlement date is set to today before saving, overriding whatever the load
        ' produced.
        DataLiquidazioneIva.Text = Now.Date

        SalvaDocumento_Click("", AcceptButton)

        ' The flag is restored only after the save returns, so other registrations show their
        ' confirmation message again.
        g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False


    End Sub

    ''' <summary>
    ''' Returns True only when a stored row exists for Indice and its IndiceAnagrafica is 0. An
    ''' unsaved document (index 0) or a missing row returns False.
    ''' </summary>
    Public Function DocumentoEsistenteMaSenzaCliente() As Boolean

        Dim Comando As MySqlCommand = New MySqlCommand()
        Dim SqlStr As String
        Dim Trovato As Boolean

        DocumentoEsistenteMaSenzaCliente = False

        ' An index of 0 means the document has never been saved, so there is nothing to look up.
        If Val(Indice.Text) = 0 Then Exit Function

        SqlStr = "Select IndiceAnagrafica FROM TabellaDocumenti where Indice = " & Val(Indice.Text)
        Comando.CommandText = SqlStr
        Comando.Connection = ConnessioneDB

        Dim Tabella As MySqlDataReader
        Tabella = Comando.ExecuteReader()

        ' Without rows, Trovato keeps its default False.
        If Tabella.HasRows = True Then

            Tabella.Read()
            If Tabella("IndiceAnagrafica") = 0 Then
                Trovato = True
            Else
                Trovato = False
            End If

        End If

        ' The reader must be closed because the MySQL connection allows only one open reader at a
        ' time, and ConnessioneDB is shared by the whole form.
        Tabella.Close()

        DocumentoEsistenteMaSenzaCliente = Trovato

    End Function

    ''' <summary>
    ''' Returns True when the stored TotaleDocumento differs from the total shown on the form. An
    ''' unsaved document or a missing row returns False.
    ''' </summary>
    Public Function DocumentoEsistenteMaConImportoDiverso() As Boolean

        Dim Comando As MySqlCommand = New MySqlCommand()
        Dim SqlStr As String
        Dim Trovato As Boolean

        DocumentoEsistenteMaConImportoDiverso = False

        If Val(Indice.Text) = 0 Then Exit Function

        SqlStr = "Select TotaleDocumento FROM TabellaDocumenti where Indice = " & Val(Indice.Text)
        Comando.CommandText = SqlStr
        Comando.Connection = ConnessioneDB

        Dim Tabella As MySqlDataReader
        Tabella = Comando.ExecuteReader()

        If Tabella.HasRows = True Then

            Tabella.Read()
            ' The stored value is compared exactly with the parsed text of the form. For example,
            ' a stored 122.00 against a shown "122,00" is equal, while 122.00 against 122.01
            ' returns True.
            If Tabella("TotaleDocumento") <> ConvertiInNumero(TotaleDocumento.Text) Then
                Trovato = True
            Else
                Trovato = False
            End If

        End If

        ' Closed for the same reason as in the check above: the shared connection allows one open
        ' reader at a time.
        Tabella.Close()

        DocumentoEsistenteMaConImportoDiverso = Trovato

    End Function

End Class
