' Handles the customer or supplier record ("anagrafica") attached to the document being edited,
' plus its delivery address. New records are written to TabellaAnagrafiche with one INSERT built
' from the form fields. Lookups by code read the cached copy in DataSetGenericoDiAppoggio, so that
' table is reloaded after every insert. The values found are copied into form-level variables
' (payment, discounts, price list, VAT, credit limit, withholding) for the rest of the document
' logic. Label printing hands values to F_Etichette through g_ globals, and postal codes are
' resolved against a separate OleDb towns database.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits Form

    ''' <summary>
    ''' Inserts a record from the document's header fields, reads back its Indice into
    ''' IndiceAnagrafica, reloads the cached registry table and writes a log entry. Fields that are
    ''' not on the document form get fixed defaults.
    ''' </summary>
    Public Sub CreaSchedaAnagrafica()
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader

        'CREO L'ANAGRAFICA
        If (CodiceUfficio.TextLength <> 6 And CodiceUfficio.TextLength <> 7) Or Trim(CodiceUfficio.Text) = "" Then
            ' A code that is blank or not 6 or 7 characters long is replaced in the text box
            ' itself by a zero-filled code: six characters for public administration, seven for
            ' every other type. For example, "12345" becomes "0000000" for a private company.
            If PubblicaAmministrazione.Checked Then
                CodiceUfficio.Text = "000000"
            Else
                CodiceUfficio.Text = "0000000"
            End If
        End If
        ' Values are appended below in exactly the order of this column list, one per column.
        ' Adding or moving a column means adding or moving its value at the same position.
        g_Comando = "INSERT INTO TabellaAnagrafiche (Attiva, Cliente, Fornitore, Vettore, Codice, RagioneSociale, Cognome, Nome, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Altro, NumeroIscrizioneAlbo, NumeroRea, Stato, DataNascita, LuogoNascita, StatoNascita, RiferimentoPersona, TelefonoCasa, TelefonoUfficio, CellularePrivato, CellulareUfficio, Fax, Email1, PredefinitoEmail1, Email2, PredefinitoEmail2, SitoWeb1, PredefinitoSitoWeb1, SitoWeb2, PredefinitoSitoWeb2, Note, Maschio, Femmina, ImmagineAnagrafica, Campo1, Campo2, Campo3, Campo4, Campo5, Campo6, Campo7, Campo8, Campo9, Banca, Agenzia, Iban, Bic, NoteBanca, CodiceBancaAssociata, CodicePagamento, Pagamento, Listino, Sconto1, Sconto2, CodiceIva, CodiceAgente, Agente, OrdinamentoNumerico, ImportoFido, NoteFido, BloccaSuperamentoFido, BloccaSuperamentoFidoSoloSeAmministratore, AziendaPrivata, UtentePrivato, PubblicaAmministrazione, CodiceUfficio, PEC ) "
        g_Comando = g_Comando & "VALUES ("
        g_Comando = g_Comando & "1, "
        ' Boolean.GetHashCode gives 1 for True and 0 for False, so each check box is stored as a
        ' 1/0 flag.
        g_Comando = g_Comando & "" & DocumentoACliente.Checked.GetHashCode & ", "
        g_Comando = g_Comando & "" & DocumentoAFornitore.Checked.GetHashCode & ", "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
        g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(RagioneSociale.Text)) & "', "
        g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(Cognome.Text)) & "', "
        g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(Nome.Text)) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Indirizzo.Text) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Cap.Text) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Comune.Text) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Provincia.Text) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(PartitaIva.Text) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceFiscale.Text) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Altro.Text) & "', "
        ' From here to the credit fields, columns the document cannot supply get constants: empty
        ' strings for text, 0 or 1 for flags, and NULL for the birth date.
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Stato.Text) & "', "
        g_Comando = g_Comando & "NULL, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        ' The first e-mail and the first website are marked as the default (1), and the second
        ' ones are not (0).
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        ' The numeric sort column holds the code converted to a number. Str always uses a period
        ' as the decimal point and puts a leading space before non-negative values, so "125" is
        ' written as " 125".
        g_Comando = g_Comando & "" & Str(ConvertiInNumero(CodiceAnagrafica.Text)) & ", "
        g_Comando = g_Comando & "null, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        ' The three type flags are written as a group in which exactly one is 1. Each branch
        ' supplies all three columns, so exactly one option must be checked for the value count to
        ' match the column list.
        If AziendaPrivata.Checked Then
            g_Comando = g_Comando & "1, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
        End If
        If UtentePrivato.Checked Then
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "1, "
            g_Comando = g_Comando & "0, "
        End If
        If PubblicaAmministrazione.Checked Then
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "1, "
        End If
        If (CodiceUfficio.TextLength <> 6 And CodiceUfficio.TextLength <> 7) Or Trim(CodiceUfficio.Text) = "" Then
            If PubblicaAmministrazione.Checked Then
                g_Comando = g_Comando & "'000000', "
            Else
                g_Comando = g_Comando & "'0000000', "
            End If
        Else
            ' After the normalization at the top, the text box already holds a 6- or 7-character
            ' code, so this branch writes it as it stands.
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceUfficio.Text) & "', "
        End If
        g_Comando = g_Comando & "'" & ConvertiInStringa(PEC.Text) & "' "
        g_Comando = g_Comando & "); "
        ' The text returned by StringaScriviValoreAggiornamentoDB is appended after the INSERT's
        ' closing semicolon, so both run in the same ExecuteNonQuery call.
        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Anagrafiche", False)
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        'Prendo l'indice dell'anagrafica appena inserita
        g_Comando = "Select Indice from TabellaAnagrafiche where indice > 0 order by indice desc"
        ' Takes the highest positive Indice as the record just inserted. This holds only if no
        ' other insert lands between the two statements.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader

        If Reader.HasRows Then
            Reader.Read()
            ' Setting IndiceAnagrafica to a non-zero value fires its TextChanged handler, which
            ' locks CodiceAnagrafica.
            IndiceAnagrafica.Text = Reader.Item("Indice")
        End If
        Reader.Close()
        ' Reloads the cached table so that EsistenzaCodiceAnagrafica and
        ' ValorizzaVariabiliAnagrafica can see the new record.
        CaricaDatasetGenericoDiAppoggio("TabellaAnagrafiche")

        'Scrivo il LOG
        If g_DisabilitaLogOperazioni = False Then
            ' The log line names the document type, number, series and date together with the code
            ' that was created.
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione scheda anagrafica tramite documento (" & TipoDocumento.Text & " N° " & NumeroDocumento.Text & " " & SerieDocumento.Text & " del " & DataDocumento.Text & " - Codice anagrafica: " & CodiceAnagrafica.Text & ")", False)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when CodiceTMP belongs to a record whose Indice differs from IndiceTMP. It
    ''' searches the cached DataSet, not the database. For example, if code "C01" is held by index
    ''' 7, a call with (7, "C01") returns False and a call with (0, "C01") returns True.
    ''' </summary>
    Function EsistenzaCodiceAnagrafica(ByVal IndiceTMP As Long, ByVal CodiceTMP As String) As Boolean
        Dim Trovato As Boolean = False

        Dim r() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")
        If r.Count > 0 Then
            For Each r_riga As DataRow In r
                If Val(r_riga("Indice")) <> IndiceTMP Then
                    Trovato = True
                End If
                ' Only the first matching row is examined. If duplicate codes exist and the first
                ' one has IndiceTMP, the result is False.
                Exit For
            Next
        End If

        Return Trovato
    End Function

    Private Sub IndiceAnagrafica_TextChanged(sender As Object, e As EventArgs) Handles IndiceAnagrafica.TextChanged
        ' A non-zero index means the document is linked to a stored record, so the code is locked.
        ' A blank or zero index (Val("") is 0) unlocks the code and resets the yearly Enasarco and
        ' withholding totals.
        If Val(IndiceAnagrafica.Text) <> 0 Then
            CodiceAnagrafica.Enabled = False
        Else
            CodiceAnagrafica.Enabled = True
            TotaleEnasarcoAnnoAnagrafica = 0
            TotaleRitenutaAnnoAnagrafica = 0
        End If
    End Sub

    Private Sub ApriSchedaAnagrafica_Click(sender As Object, e As EventArgs) Handles ApriSchedaAnagrafica.Click
        ' These globals are set before F_SchedaAnagrafica is opened, so the registry form gets
        ' both the calling context and the record to show.
        g_AnagraficaRichiamataDaDocumento = True
        g_IndiceAnagrafica = Val(IndiceAnagrafica.Text)
        ChiudiForm(F_SchedaAnagrafica)
        F_SchedaAnagrafica.Show()
    End Sub

    ''' <summary>
    ''' Copies the first registry row matching CodiceAnagrafica into form-level variables, then
    ''' refreshes the VAT label and the Enasarco and withholding figures. When no row matches, only
    ''' TipoAnagrafica is cleared, and the other variables keep whatever values they held before.
    ''' </summary>
    Public Sub ValorizzaVariabiliAnagrafica()
        TipoAnagrafica = ""

        Dim r() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
        If r.Count > 0 Then
            For Each r_riga As DataRow In r
                'Controllo il pagamento di default
                'Solo se non sto caricando un documento gia memorizzato
                If CaricamentoDocumentoInCorso = False Then
                    ' The default payment is applied only when a new document is being edited. For
                    ' "Fattura Conto Terzi", "Integrazione" or third-party documents, the payment
                    ' is cleared. Otherwise the registry payment is copied only if it is non-empty
                    ' and automatic due dates are enabled.
                    If TipologiaParametriDocumento.Text <> "Fattura Conto Terzi" And TipologiaParametriDocumento.Text <> "Integrazione" And DaTerzi.Checked = False Then
                        If r_riga("CodicePagamento").ToString <> "" And ScadenzeAutomatiche.Checked Then
                            ' NonAggiornarePagamento is held True only while the two payment
                            ' fields are written, then set back to False.
                            NonAggiornarePagamento = True
                            CodicePagamento.Text = r_riga("CodicePagamento").ToString
                            Pagamento.Text = r_riga("Pagamento").ToString
                            NonAggiornarePagamento = False
                        End If
                    Else
                        NonAggiornarePagamento = True
                        CodicePagamento.Text = ""
                        Pagamento.Text = ""
                        NonAggiornarePagamento = False
                    End If
                End If

                ScontoTEXTAnagrafica = r_riga("ScontoTEXT").ToString
                Sconto1Anagrafica = ConvertiInNumero(r_riga("Sconto1").ToString)
                Sconto2Anagrafica = ConvertiInNumero(r_riga("Sconto2").ToString)
                ListinoAnagrafica = r_riga("Listino").ToString
                CodiceIvaAnagrafica = r_riga("CodiceIva").ToString
                DicituraIvaAnagrafica = r_riga("DicituraIva").ToString
                FidoAnagrafica = ConvertiInNumero(r_riga("ImportoFido").ToString)
                BloccaSuperamentoFidoAnagrafica = Converti10(Val(r_riga("BloccaSuperamentoFido").ToString))
                BloccaSuperamentoFidoAnagraficaSoloSeNonAmministratore = Converti10(Val(r_riga("BloccaSuperamentoFidoSoloSeAmministratore").ToString))

                ' The three type checks run in sequence, so if a row has more than one flag set
                ' the last match wins: UtentePrivato over AziendaPrivata over
                ' PubblicaAmministrazione.
                If Val(r_riga("PubblicaAmministrazione").ToString) = 1 Then
                    TipoAnagrafica = "PubblicaAmministrazione"
                End If
                If Val(r_riga("AziendaPrivata").ToString) = 1 Then
                    TipoAnagrafica = "AziendaPrivata"
                End If
                If Val(r_riga("UtentePrivato").ToString) = 1 Then
                    TipoAnagrafica = "UtentePrivato"
                End If

                CodiceUfficioAnagrafica = r_riga("CodiceUfficio").ToString
                PECAnagrafica = r_riga("PEC").ToString

                DescrizioneSpeseAnagrafica = r_riga("DescrizioneSpese").ToString
                IvaSpeseAnagrafica = r_riga("IvaSpese").ToString
                ImportoSpeseAnagrafica = ConvertiInNumero(r_riga("ImportoSpese").ToString)
                CognomeAnagrafica = Trim(r_riga("Cognome").ToString)
                NomeAnagrafica = Trim(r_riga("Nome").ToString)
                AvvisaSuperamentoFidoInTuttiIDocumenti = Converti10(Val(r_riga("AvvisaSuperamentoFidoInTuttiIDocumenti").ToString))
                SplitPaymentAnagrafica = Converti10(Val(r_riga("SplitPayment").ToString))
                ApplicaRitenutaATutteLeRigheAnagrafica = Converti10(Val(r_riga("ApplicaRitenutaATutteLeRighe").ToString))

                RitenutaDAccontoAnagrafica = ConvertiInNumero(r_riga("RitenutaAcconto").ToString)
                PercentualeCalcoloRitenutaDAccontoAnagrafica = ConvertiInNumero(r_riga("PercentualeCalcoloRitenuta").ToString)

                Exit For
            Next
        End If

        ' The label is shown only when a VAT code is associated with the record.
        If CodiceIvaAnagrafica <> "" Then
            LabelCodiceIvaAssociatoAnagrafica.Text = "Codice IVA: " & CodiceIvaAnagrafica
            LabelCodiceIvaAssociatoAnagrafica.Visible = True
        Else
            LabelCodiceIvaAssociatoAnagrafica.Visible = False
        End If

        ' These run after the variables are filled, so they work with the values just loaded for
        ' this record.
        CalcolaEnasarcoAnagrafica()
        CalcolaRitenutaAnagrafica()
    End Sub

    ''' <summary>
    ''' Fills CodiceAgente from the first registry row with the current code. When no row matches,
    ''' the field is left unchanged.
    ''' </summary>
    Public Sub CaricaAgenteAssociatoAnagrafica()
        Dim r() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
        If r.Count > 0 Then
            For Each r_riga As DataRow In r
                CodiceAgente.Text = r_riga("CodiceAgente").ToString
                Exit For
            Next
        End If
    End Sub

    Sub ResetCampiAnagrafica_Click(sender As Object, e As EventArgs) Handles ResetCampiAnagrafica.Click
        PulisciCampiAnagrafica()
        ' When automatic numbering is on, a new code is proposed after clearing, except for
        ' "Autofattura" documents.
        If g_ProponiCodiceAnagraficaAutomaticamente Then
            If TipologiaParametriDocumento.Text <> "Autofattura" Then
                CodiceAnagrafica.Text = CalcolaCodiceAnagrafica()
            End If
        End If
        ' The destination is cleared and the variables are re-evaluated, so values from the
        ' previous record do not carry over to the blank one.
        ResetCampiDestinazione_Click("", AcceptButton)
        ValorizzaVariabiliAnagrafica()
        ' In simplified-invoice mode, focus goes to the VAT number or the tax code, depending on
        ' which is the default, with the cursor at the end. Otherwise it goes to the surname for
        ' private persons and to the company name for everyone else.
        If GroupBoxIntestatarioFatturaSemplificata.Visible Then
            If PredefinitoPartitaIva.Checked Then
                PartitaIvaFatturaSemplificata.Focus()
                PartitaIvaFatturaSemplificata.SelectionStart = Me.PartitaIvaFatturaSemplificata.Text.Length
            Else
                CodiceFiscaleFatturaSemplificata.Focus()
                CodiceFiscaleFatturaSemplificata.SelectionStart = Me.CodiceFiscaleFatturaSemplificata.Text.Length
            End If
        Else
            If UtentePrivato.Checked Then
                Cognome.Focus()
            Else
                RagioneSociale.Focus()
            End If
        End If
    End Sub

    Private Sub CopiaInDestinazione_Click(sender As Object, e As EventArgs) Handles CopiaInDestinazione.Click
        ' Resetting first also clears IndiceDestinazione and CodiceDestinazione, so the copied
        ' address is not linked to any stored destination. Phone and notes are left blank.
        ResetCampiDestinazione_Click("", AcceptButton)
        RagioneSocialeDestinazione.Text = RagioneSociale.Text
        IndirizzoDestinazione.Text = Indirizzo.Text
        CapDestinazione.Text = Cap.Text
        ComuneDestinazione.Text = Comune.Text
        ProvinciaDestinazione.Text = Provincia.Text
        StatoDestinazione.Text = Stato.Text
        TelefonoDestinazione.Text = ""
        NoteDestinazione.Text = ""
        MsgBox("Dati 'Intestatario' copiati in dati 'Destinazione'!", vbInformation)
    End Sub

    Private Sub IncollaAnagrafica_Click(sender As Object, e As EventArgs) Handles IncollaAnagrafica.Click
        ' Loads the record whose index was stored by a copy action elsewhere. The stored index is
        ' then cleared and both paste buttons are hidden, so the paste can be used only once.
        IndiceAnagrafica.Text = g_IndiceAnagraficaCopiata
        CaricaDatiAnagrafica("Indice")
        g_IndiceAnagraficaCopiata = 0
        IncollaAnagrafica.Visible = False
        AnnullaIncolla.Visible = False
        RagioneSociale.Focus()
    End Sub

    Private Sub AnnullaIncolla_Click(sender As Object, e As EventArgs) Handles AnnullaIncolla.Click
        g_IndiceAnagraficaCopiata = 0
        AnnullaIncolla.Visible = False
        IncollaAnagrafica.Visible = False
    End Sub
    ''' <summary>
    ''' Loads the destination whose Indice matches IndiceDestinazione. A blank index is read as 0 by
    ''' Val, and every field is cleared when no row matches. Because there is no Exit For, the last
    ''' matching row wins.
    ''' </summary>
    Sub CaricaDatiDestinazione()
        Dim r() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("Indice = " & Val(IndiceDestinazione.Text))
        If r.Count > 0 Then
            For Each r_riga As DataRow In r
                CodiceDestinazione.Text = r_riga("CodiceDestinazione").ToString
                RagioneSocialeDestinazione.Text = r_riga("RagioneSocialeDestinazione").ToString
                IndirizzoDestinazione.Text = r_riga("IndirizzoDestinazione").ToString
                CapDestinazione.Text = r_riga("CapDestinazione").ToString
                ComuneDestinazione.Text = r_riga("ComuneDestinazione").ToString
                ProvinciaDestinazione.Text = r_riga("ProvinciaDestinazione").ToString
                StatoDestinazione.Text = r_riga("StatoDestinazione").ToString
                TelefonoDestinazione.Text = r_riga("TelefonoDestinazione").ToString
                NoteDestinazione.Text = r_riga("NoteDestinazione").ToString
            Next
        Else
            CodiceDestinazione.Text = ""
            RagioneSocialeDestinazione.Text = ""
            IndirizzoDestinazione.Text = ""
            CapDestinazione.Text = ""
            ComuneDestinazione.Text = ""
            ProvinciaDestinazione.Text = ""
            StatoDestinazione.Text = ""
            TelefonoDestinazione.Text = ""
            NoteDestinazione.Text = ""
        End If
    End Sub

    Private Sub ResetCampiDestinazione_Click(sender As Object, e As EventArgs) Handles ResetCampiDestinazione.Click
        IndiceDestinazione.Text = ""
        CodiceDestinazione.Text = ""
        RagioneSocialeDestinazione.Text = ""
        IndirizzoDestinazione.Text = ""
        CapDestinazione.Text = ""
        ComuneDestinazione.Text = ""
        ProvinciaDestinazione.Text = ""
        StatoDestinazione.Text = ""
        TelefonoDestinazione.Text = ""
        NoteDestinazione.Text = ""
        RagioneSocialeDestinazione.Focus()
    End Sub

    Private Sub StampaFoglioAdesivoPerPacchi_Click(sender As Object, e As EventArgs) Handles StampaFoglioAdesivoPerPacchi.Click
        ' A company name is required. The remaining label lines may be empty.
        If RagioneSocialeDestinazione.Text = "" Then
            MsgBox("Attenzione la ragione sociale del destinatario dev'essere valorizzata!", vbCritical)
            Exit Sub
        End If

        g_RagioneSocialeEtichettePacchi = RagioneSocialeDestinazione.Text
        g_Riga1EtichettePacchi = IndirizzoDestinazione.Text

        If Trim(ProvinciaDestinazione.Text) <> "" Then
            ' The province is added in brackets only when it is present. For example, "20100",
            ' "Milano" and "MI" give "20100 Milano (MI)", and without a province this becomes
            ' "20100 Milano".
            g_Riga2EtichettePacchi = CapDestinazione.Text & " " & ComuneDestinazione.Text & " (" & ProvinciaDestinazione.Text & ")"
        Else
            g_Riga2EtichettePacchi = CapDestinazione.Text & " " & ComuneDestinazione.Text
        End If

        g_Riga3EtichettePacchi = NoteDestinazione.Text

        ' F_Etichette reads the g_…EtichettePacchi globals set above and is shown modally.
        F_Etichette.ShowDialog()
    End Sub

    ''' <summary>
    ''' Looks up the towns for the destination postal code in the OleDb towns database. The
    ''' connection is opened here on every call and closed at the end. A count query picks the
    ''' display mode: several towns go into a list, one town goes into single labels, and none
    ''' closes the search fields.
    ''' </summary>
    Public Sub TrovaComuniDaCap2()
        Dim Comando As New OleDbCommand
        ComuniTrovati2.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select count(*) FROM Comuni where Cap = '" & ConvertiInStringa(CapDestinazione.Text) & "' "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        ' The count comes from a separate query and decides the branch below. The reader that
        ' follows returns the same rows sorted by town name.
        Dim NumeroComuni As Integer = Comando.ExecuteScalar
        Dim Reader As OleDbDataReader

        g_Comando = "Select * FROM Comuni where Cap = '" & ConvertiInStringa(CapDestinazione.Text) & "' order by comune "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        Reader = Comando.ExecuteReader

        If NumeroComuni <> 0 Then
            If NumeroComuni > 1 Then
                'I Cap che si riferiscono a piu comuni
                Do While Reader.Read
                    ' Every matching town is added to the list. The postal code and province
                    ' labels are overwritten on each pass, so they end up showing the last row
                    ' read.
                    ComuniTrovati2.Items.Add(Reader("Comune"))
                    CapTrovato2.Text = Reader("Cap")
                    ProvinciaTrovata2.Text = Reader("Provincia")
                    ComuneTrovato2.Visible = False
                    ProvinciaTrovata2.Visible = True
                    CapTrovato2.Visible = True
                    ComuniTrovati2.Visible = True
                    ComuniTrovati2.Focus()
                Loop
            Else
                ' With exactly one match, a single Read loads that row.
                Reader.Read()
                CapTrovato2.Text = Reader("Cap")
                ComuneTrovato2.Text = Reader("Comune")
                ProvinciaTrovata2.Text = Reader("Provincia")
                ComuneTrovato2.Visible = True
                ProvinciaTrovata2.Visible = True
                CapTrovato2.Visible = True
                ComuniTrovati2.Visible = False
            End If
        Else
            ChiudiCampiRiceraComuni2()
        End If
        ' Both the reader and the connection are closed, because the next call opens the
        ' connection again and Open fails on a connection that is already open.
        Reader.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub
End Class
