' Fills the client and destination fields of the service-sheet form, keeps them in step, and
' suggests towns while an address is typed. Client data comes from the cached TabellaAnagrafiche
' table in DataSetGenericoDiAppoggio. CaricaDatiAnagrafica copies a matching row into the fields.
' ValorizzaVariabiliAnagrafica then reloads the form-level discount, price list, VAT, credit and
' type values from the code now in the field. The destination lists and the default destination
' are rebuilt after that. CreaSchedaAnagrafica writes a new client to MySQL through ConnessioneDB
' and reloads the cached table so later searches in this form see it. Town lookups query the
' Comuni table over the shared ConnessioneDBCOMUNI, opening and closing it inside each call, and
' show results in the ComuniTrovati/CapTrovato/ProvinciaTrovata controls (the set ending in 2 for
' the destination).
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

''' <summary>
''' Intestatario, destinazione e ricerca comuni della scheda: le stesse routine di F_Documenti
''' (F_Documenti_Anagrafica.vb, F_Documenti.4/.14/.15/.16.vb) sui campi omonimi della scheda,
''' senza le parti che la scheda non ha (pagamenti, banche, spese, ritenute, fattura semplificata).
''' </summary>
Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

#Region "Anagrafica"

    ''' <summary>
    ''' Come F_Documenti.CaricaDatiAnagrafica: riempie i campi dell'intestatario dalla prima riga di
    ''' TabellaAnagrafiche che corrisponde al campo indicato, poi tipo anagrafica, variabili e
    ''' destinazione predefinita del cliente.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)
        ' Stays Nothing when CaricaDa matches none of the five cases below. In that case no field
        ' is filled, but the type, destination and warning steps after the lookup still run on the
        ' fields as they already are.
        Dim ricercaCliente() As DataRow = Nothing

        Select Case CaricaDa
            Case "Indice"
                ricercaCliente = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")
            Case "Codice"
                ricercaCliente = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
            Case "PartitaIva"
                ' A VAT number typed without the country prefix also matches one stored with it:
                ' typing 12345678901 finds a row holding either 12345678901 or IT12345678901. Only
                ' the stored side is given the prefix, so a typed IT number does not match a bare
                ' stored one.
                ricercaCliente = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "' or PartitaIva = 'IT" & ConvertiInStringa(PartitaIva.Text) & "'")
            Case "CodiceFiscale"
                ricercaCliente = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "'")
            Case "RagioneSociale"
                ' For a private user the name is searched as "Surname Name", the two trimmed parts
                ' joined by one space. A private client's RagioneSociale must be stored in that
                ' form to be found here.
                If UtentePrivato.Checked = True Then
                    ricercaCliente = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("RagioneSociale = '" & ConvertiInStringa(Trim(Cognome.Text)) & " " & ConvertiInStringa(Trim(Nome.Text)) & "'")
                Else
                    ricercaCliente = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("RagioneSociale = '" & ConvertiInStringa(RagioneSociale.Text) & "'")
                End If
        End Select

        If ricercaCliente IsNot Nothing Then
            If ricercaCliente.Count > 0 Then
                ' Only the first matching row is used; with duplicates, the choice follows the
                ' order Select returns them.
                With ricercaCliente(0)
                    ' NonAggiornareAnagrafica is True only while Indice, Codice and RagioneSociale
                    ' are written and is lowered before the other fields, so only changes to those
                    ' three happen under the flag.
                    NonAggiornareAnagrafica = True
                    IndiceAnagrafica.Text = .Item("Indice")
                    CodiceAnagrafica.Text = .Item("Codice").ToString
                    RagioneSociale.Text = .Item("RagioneSociale").ToString
                    NonAggiornareAnagrafica = False
                    Cognome.Text = .Item("Cognome").ToString
                    Nome.Text = .Item("Nome").ToString
                    Indirizzo.Text = .Item("Indirizzo").ToString
                    Cap.Text = .Item("Cap").ToString
                    Comune.Text = .Item("Comune").ToString
                    Provincia.Text = .Item("Provincia").ToString
                    PartitaIva.Text = .Item("PartitaIva").ToString
                    CodiceFiscale.Text = .Item("CodiceFiscale").ToString
                    Stato.Text = .Item("Stato").ToString
                    Altro.Text = .Item("Altro").ToString
                    CodiceUfficio.Text = .Item("CodiceUfficio").ToString
                    PEC.Text = .Item("PEC").ToString
                    Email.Text = .Item("Email1").ToString
                End With
            End If
        End If

        ' Must run after the fields are filled, because it looks the client up again by the code
        ' now in CodiceAnagrafica. It also sets TipoAnagrafica, which the next step reads.
        ValorizzaVariabiliAnagrafica()

        ' A stored type selects its radio button. With no type but a nonzero index, the client
        ' falls back to AziendaPrivata; with index 0 the radio buttons are left as they were.
        If TipoAnagrafica <> "" Then
            If TipoAnagrafica = "AziendaPrivata" Then AziendaPrivata.Checked = True
            If TipoAnagrafica = "UtentePrivato" Then UtentePrivato.Checked = True
            If TipoAnagrafica = "PubblicaAmministrazione" Then PubblicaAmministrazione.Checked = True
        Else
            If Val(IndiceAnagrafica.Text) <> 0 Then
                AziendaPrivata.Checked = True
            End If
        End If

        ' La destinazione del cliente precedente non resta: si propone la predefinita del nuovo.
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
        ZonaDestinazione.Text = ""
        ' The texts are cleared before the lists are rebuilt because
        ' CaricaComboRagioneSocialeDestinazione keeps whatever text the combos hold. Without this,
        ' the previous client's destination name and index would carry over into the new client's
        ' lists.
        CaricaComboRagioneSocialeDestinazione()
        ' When the new client has no destination flagged as default, the destination fields stay
        ' empty.
        InserisciDestinazionePredefinita()

        ' A client just loaded from the archive needs no duplicate warning, so the label and its
        ' load button are hidden.
        InfoAnagrafica.Visible = False
        CaricaAnagraficaGiaPresente.Visible = False
    End Sub

    ''' <summary>
    ''' Come F_ElencoInterventiRiparazioni.CercaAnagraficaDa: True se una riga ha la partita iva o
    ''' il codice fiscale scritto nel campo.
    ''' </summary>
    Public Function CercaAnagraficaDa(ByVal CercaDa As String) As Boolean
        ' Returns False for any CercaDa other than the two handled values, and when no row
        ' matches.
        CercaAnagraficaDa = False
        Select Case CercaDa
            Case "PartitaIva"
                ' Unlike CaricaDatiAnagrafica, the VAT number is compared exactly here, so the
                ' IT-prefixed form of the same number is not found.
                Dim ricercaAnagrafica() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "'")
                If ricercaAnagrafica.Count > 0 Then
                    CercaAnagraficaDa = True
                End If
            Case "CodiceFiscale"
                Dim ricercaAnagrafica() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "'")
                If ricercaAnagrafica.Count > 0 Then
                    CercaAnagraficaDa = True
                End If
        End Select
    End Function

    ''' <summary>
    ''' Come F_Documenti.ControllaEsistenzaAnagrafica: su una scheda nuova avvisa se un'altra
    ''' anagrafica ha la stessa ragione sociale (InfoAnagrafica e il pulsante per caricarla).
    ''' </summary>
    Public Sub ControllaEsistenzaAnagrafica(ByVal RagioneSocialeTMP As String, ByVal CodiceTMP As String)
        ' The warning is only considered while the sheet's own Indice reads as 0; in every other
        ' case both controls are hidden.
        If Val(Indice.Text) = 0 Then
            ' Rows with the same Codice are excluded so the client already linked by code does not
            ' count as a duplicate of itself. For example, name "Alfa Srl" with code C1 warns only
            ' if a row with that name has a code other than C1.
            Dim ricercaAnagrafica() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("RagioneSociale = '" & ConvertiInStringa(RagioneSocialeTMP) & "' and Codice <> '" & ConvertiInStringa(CodiceTMP) & "'")
            If ricercaAnagrafica.Count > 0 Then
                InfoAnagrafica.Text = "Anagrafica già presente"
                InfoAnagrafica.Visible = True
                CaricaAnagraficaGiaPresente.Visible = True
            Else
                InfoAnagrafica.Visible = False
                CaricaAnagraficaGiaPresente.Visible = False
            End If
        Else
            InfoAnagrafica.Visible = False
            CaricaAnagraficaGiaPresente.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Come F_Documenti.PulisciCampiAnagrafica.
    ''' </summary>
    Public Sub PulisciCampiAnagrafica()
        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""

        ' Only RagioneSociale is cleared while NonAggiornareAnagrafica is raised, the same way
        ' CaricaDatiAnagrafica writes it.
        NonAggiornareAnagrafica = True
        RagioneSociale.Text = ""
        NonAggiornareAnagrafica = False
        Cognome.Text = ""
        Nome.Text = ""
        Indirizzo.Text = ""
        Cap.Text = ""
        Comune.Text = ""
        Provincia.Text = ""
        Stato.Text = ""
        PartitaIva.Text = ""
        CodiceFiscale.Text = ""
        CodiceUfficio.Text = ""
        PEC.Text = ""
        Altro.Text = ""
        Email.Text = ""

        ' Only the discount, price list and VAT values are reset here. Credit, type, split payment
        ' and the other cached client values keep their contents until
        ' ValorizzaVariabiliAnagrafica finds a row again.
        ScontoTEXTAnagrafica = ""
        Sconto1Anagrafica = 0.0
        Sconto2Anagrafica = 0.0
        ListinoAnagrafica = ""

        CodiceIvaAnagrafica = ""
        DicituraIvaAnagrafica = ""

        InfoAnagrafica.Visible = False
        CaricaAnagraficaGiaPresente.Visible = False

        LabelCodiceIvaAssociatoAnagrafica.Visible = False
    End Sub

    ''' <summary>
    ''' Come F_Documenti.ValorizzaVariabiliAnagrafica: sconti, listino, codice iva, fido e tipo del
    ''' cliente scritto nella scheda.
    ''' </summary>
    Public Sub ValorizzaVariabiliAnagrafica()
        ' TipoAnagrafica is the only value reset before the search. When no row has the code,
        ' every other cached value keeps what the previous client left.
        TipoAnagrafica = ""

        Dim r() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
        If r.Count > 0 Then
            ' The loop reads just the first matching row and leaves through Exit For.
            For Each r_riga As DataRow In r
                ScontoTEXTAnagrafica = r_riga("ScontoTEXT").ToString
                Sconto1Anagrafica = ConvertiInNumero(r_riga("Sconto1").ToString)
                Sconto2Anagrafica = ConvertiInNumero(r_riga("Sconto2").ToString)
                ListinoAnagrafica = r_riga("Listino").ToString
                CodiceIvaAnagrafica = r_riga("CodiceIva").ToString
                DicituraIvaAnagrafica = r_riga("DicituraIva").ToString
                FidoAnagrafica = ConvertiInNumero(r_riga("ImportoFido").ToString)
                BloccaSuperamentoFidoAnagrafica = Converti10(Val(r_riga("BloccaSuperamentoFido").ToString))
                BloccaSuperamentoFidoAnagraficaSoloSeNonAmministratore = Converti10(Val(r_riga("BloccaSuperamentoFidoSoloSeAmministratore").ToString))

                ' The three type checks run in this order and each overwrites the one before. A
                ' row flagged as more than one type ends up UtentePrivato first, then
                ' AziendaPrivata, then PubblicaAmministrazione.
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
                CognomeAnagrafica = Trim(r_riga("Cognome").ToString)
                NomeAnagrafica = Trim(r_riga("Nome").ToString)
                AvvisaSuperamentoFidoInTuttiIDocumenti = Converti10(Val(r_riga("AvvisaSuperamentoFidoInTuttiIDocumenti").ToString))
                SplitPaymentAnagrafica = Converti10(Val(r_riga("SplitPayment").ToString))

                Exit For
            Next
        End If

        ' The label appears only while a VAT code is held, as "Codice IVA: " followed by the code.
        ' PulisciCampiAnagrafica empties the code, so a reset hides the label.
        If CodiceIvaAnagrafica <> "" Then
            LabelCodiceIvaAssociatoAnagrafica.Text = "Codice IVA: " & CodiceIvaAnagrafica
            LabelCodiceIvaAssociatoAnagrafica.Visible = True
        Else
            LabelCodiceIvaAssociatoAnagrafica.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Come F_Documenti.CreaSchedaAnagrafica: crea il cliente scritto nella scheda (72 colonne, in
    ''' ordine) e ne riprende l'Indice.
    ''' </summary>
    Public Sub CreaSchedaAnagrafica()
        ' Builds a single INSERT whose values are appended in exactly the order of the column
        ' list. Adding or moving a column means changing both the list and the matching value
        ' line, or every later value lands in the wrong column.
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader

        ' Office-code rule: any length other than 6 or 7, or a blank field, is replaced by zeros,
        ' six for a public administration and seven otherwise. For example, "AB12" with
        ' PubblicaAmministrazione checked becomes "000000", while a seven-character code is kept
        ' as typed.
        If (CodiceUfficio.TextLength <> 6 And CodiceUfficio.TextLength <> 7) Or Trim(CodiceUfficio.Text) = "" Then
            If PubblicaAmministrazione.Checked Then
                CodiceUfficio.Text = "000000"
            Else
                CodiceUfficio.Text = "0000000"
            End If
        End If
        g_Comando = "INSERT INTO TabellaAnagrafiche (Attiva, Cliente, Fornitore, Vettore, Codice, RagioneSociale, Cognome, Nome, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Altro, NumeroIscrizioneAlbo, NumeroRea, Stato, DataNascita, LuogoNascita, StatoNascita, RiferimentoPersona, TelefonoCasa, TelefonoUfficio, CellularePrivato, CellulareUfficio, Fax, Email1, PredefinitoEmail1, Email2, PredefinitoEmail2, SitoWeb1, PredefinitoSitoWeb1, SitoWeb2, PredefinitoSitoWeb2, Note, Maschio, Femmina, ImmagineAnagrafica, Campo1, Campo2, Campo3, Campo4, Campo5, Campo6, Campo7, Campo8, Campo9, Banca, Agenzia, Iban, Bic, NoteBanca, CodiceBancaAssociata, CodicePagamento, Pagamento, Listino, Sconto1, Sconto2, CodiceIva, CodiceAgente, Agente, OrdinamentoNumerico, ImportoFido, NoteFido, BloccaSuperamentoFido, BloccaSuperamentoFidoSoloSeAmministratore, AziendaPrivata, UtentePrivato, PubblicaAmministrazione, CodiceUfficio, PEC ) "
        g_Comando = g_Comando & "VALUES ("
        ' The first four values fill Attiva, Cliente, Fornitore and Vettore.
        g_Comando = g_Comando & "1, "
        ' La scheda assistenza è sempre di un cliente.
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "0, "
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
        ' NumeroIscrizioneAlbo and NumeroRea are written empty; the next value is Stato.
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Stato.Text) & "', "
        ' DataNascita is NULL. The eight empty strings after it fill LuogoNascita through Fax.
        g_Comando = g_Comando & "NULL, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        ' Email1: l'indirizzo scritto nella scheda.
        g_Comando = g_Comando & "'" & ConvertiInStringa(Email.Text) & "', "
        ' Sets PredefinitoEmail1 to 1. The values that follow are Email2 and its flag, the two web
        ' sites with their flags (the first flagged 1), and Note.
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "'', "
        ' Maschio, Femmina and ImmagineAnagrafica get 0. The eighteen empty strings after them
        ' fill Campo1 to Campo9 and the bank, payment and Listino columns.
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
        ' Sconto1 and Sconto2 start at 0, followed by empty CodiceIva, CodiceAgente and Agente.
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "'', "
        ' OrdinamentoNumerico receives the numeric form of the client code. Str always writes a
        ' dot as decimal separator whatever the regional settings, and its leading space for
        ' positive numbers is ignored by SQL.
        g_Comando = g_Comando & "" & Str(ConvertiInNumero(CodiceAnagrafica.Text)) & ", "
        ' ImportoFido is NULL, NoteFido is empty, and both block flags are 0.
        g_Comando = g_Comando & "null, "
        g_Comando = g_Comando & "'', "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        ' The checked type radio writes the AziendaPrivata, UtentePrivato, PubblicaAmministrazione
        ' triple, for example 0, 1, 0 for a private user.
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
        ' Same zero-filling rule as above, applied to the value written for CodiceUfficio.
        If (CodiceUfficio.TextLength <> 6 And CodiceUfficio.TextLength <> 7) Or Trim(CodiceUfficio.Text) = "" Then
            If PubblicaAmministrazione.Checked Then
                g_Comando = g_Comando & "'000000', "
            Else
                g_Comando = g_Comando & "'0000000', "
            End If
        Else
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceUfficio.Text) & "', "
        End If
        g_Comando = g_Comando & "'" & ConvertiInStringa(PEC.Text) & "' "
        g_Comando = g_Comando & "); "
        ' The statement returned by StringaScriviValoreAggiornamentoDB for "Anagrafiche" is
        ' appended after the semicolon, so it runs in the same ExecuteNonQuery as the insert.
        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Anagrafiche", False)
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' The new row's Indice is read back as the highest Indice in the table. This relies on the
        ' insert above being the latest row added to TabellaAnagrafiche.
        g_Comando = "Select Indice from TabellaAnagrafiche where indice > 0 order by indice desc"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader

        If Reader.HasRows Then
            Reader.Read()
            IndiceAnagrafica.Text = Reader.Item("Indice")
        End If
        Reader.Close()
        ' Reloads the cached table so the Select calls in this form, such as
        ' EsistenzaCodiceAnagrafica and CaricaDatiAnagrafica, can see the new client.
        CaricaDatasetGenericoDiAppoggio("TabellaAnagrafiche")

        If g_DisabilitaLogOperazioni = False Then
            ' The log line ties the new client to this sheet's type, number and date.
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione scheda anagrafica tramite scheda assistenza (" & TipoSchedaAssistenza.Text & " N° " & NumeroSchedaAssistenza.Text & " del " & DataSchedaAssistenza.Text & " - Codice anagrafica: " & CodiceAnagrafica.Text & ")", False)
        End If
    End Sub

    ''' <summary>
    ''' Come F_Documenti.EsistenzaCodiceAnagrafica: True quando il codice è di un'altra anagrafica.
    ''' </summary>
    Public Function EsistenzaCodiceAnagrafica(ByVal IndiceTMP As Long, ByVal CodiceTMP As String) As Boolean
        Dim Trovato As Boolean = False

        ' Only the first row with the code is checked. The result is True when that row's Indice
        ' differs from IndiceTMP, and False when it is the same record or no row has the code.
        ' With IndiceTMP 0, any row holding the code gives True.
        Dim r() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceTMP) & "'")
        If r.Count > 0 Then
            For Each r_riga As DataRow In r
                If Val(r_riga("Indice")) <> IndiceTMP Then
                    Trovato = True
                End If
                Exit For
            Next
        End If

        Return Trovato
    End Function

    ''' <summary>
    ''' Come F_Documenti.ControlloPerVerificareSeCreareAnagrafica: partita iva o codice fiscale
    ''' validi (per l'Italia) e una ragione sociale o un cognome.
    ''' </summary>
    Public Function ControlloPerVerificareSeCreareAnagrafica() As Boolean
        Dim Risposta As Boolean = True

        ' With neither identifier filled, no client may be created, whatever the other fields
        ' hold.
        If Trim(PartitaIva.Text) = "" And Trim(CodiceFiscale.Text) = "" Then
            Risposta = False
        Else
            ' The checks apply only to Italy, written as IT, ITA or ITALIA in any case, or to a
            ' blank state. For another state, for example "DE", any non-empty identifier passes
            ' unchecked.
            If UCase(Trim(Stato.Text)) = "IT" Or Trim(Stato.Text) = "" Or UCase(Trim(Stato.Text)) = "ITALIA" Or UCase(Trim(Stato.Text)) = "ITA" Then
                If Trim(PartitaIva.Text) <> "" Then
                    If ControllaPIVA(PartitaIva.Text) = False Then
                        Risposta = False
                    End If
                End If

                If Trim(CodiceFiscale.Text) <> "" Then
                    ' The fiscal code passes if it is valid either as a personal fiscal code or as
                    ' a VAT number, since a company's fiscal code can take the VAT-number form.
                    If ControllaCF(CodiceFiscale.Text) = False And ControllaPIVA(CodiceFiscale.Text) = False Then
                        Risposta = False
                    End If
                End If
            End If
        End If

        If Risposta = True Then
            ' A name is required only after the identifiers pass: at least one of RagioneSociale
            ' and Cognome must be non-blank.
            If Trim(RagioneSociale.Text) = "" And Trim(Cognome.Text) = "" Then
                Risposta = False
            End If
        End If

        Return Risposta
    End Function

    Private Sub ResetCampiAnagrafica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetCampiAnagrafica.Click
        ' Order matters here. The fields are cleared first, a new code is proposed if enabled, the
        ' destination and both destination lists are emptied, and then
        ' ValorizzaVariabiliAnagrafica runs with the new code so the type and VAT label match an
        ' empty client.
        PulisciCampiAnagrafica()
        If g_ProponiCodiceAnagraficaAutomaticamente Then
            CodiceAnagrafica.Text = CalcolaCodiceAnagrafica()
        End If
        ' Calls the destination reset handler directly. That handler also moves focus to the
        ' destination, so focus is set again at the end.
        ResetCampiDestinazione_Click("", AcceptButton)
        RagioneSocialeDestinazione.Items.Clear()
        IndiceDestinazione.Items.Clear()
        ValorizzaVariabiliAnagrafica()
        If UtentePrivato.Checked Then
            Cognome.Focus()
        Else
            RagioneSociale.Focus()
        End If
    End Sub

    Private Sub ApriSchedaAnagrafica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ApriSchedaAnagrafica.Click
        ' Al ritorno F_SchedaAssistenza_Activated ricarica l'anagrafica da g_IndiceAnagrafica.
        g_AnagraficaRichiamataDaDocumento = True
        ' Val gives 0 when no client is loaded in the sheet.
        g_IndiceAnagrafica = Val(IndiceAnagrafica.Text)
        ' Closing first makes Show open the client card afresh for g_IndiceAnagrafica, rather than
        ' bringing back an instance that is already on screen.
        F_SchedaAnagrafica.Close()
        F_SchedaAnagrafica.Show()
    End Sub

    Private Sub IncollaAnagrafica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IncollaAnagrafica.Click
        ' g_IndiceAnagraficaCopiata holds an Indice copied elsewhere. It is loaded by Indice and
        ' then reset to 0 with both buttons hidden, so each copy can be pasted only once.
        IndiceAnagrafica.Text = g_IndiceAnagraficaCopiata
        CaricaDatiAnagrafica("Indice")
        g_IndiceAnagraficaCopiata = 0
        IncollaAnagrafica.Visible = False
        AnnullaIncolla.Visible = False
        RagioneSociale.Focus()
    End Sub

    Private Sub AnnullaIncolla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AnnullaIncolla.Click
        ' Dropping the copied Indice and hiding both buttons cancels the pending paste.
        g_IndiceAnagraficaCopiata = 0
        AnnullaIncolla.Visible = False
        IncollaAnagrafica.Visible = False
    End Sub

#End Region

#Region "Destinazione"

    ''' <summary>
    ''' Destinazioni del cliente della scheda, in due combo parallele (ragione sociale / indice),
    ''' come F_TelririoStatistiche.CaricaComboRagioneSocialeDestinazione.
    ''' </summary>
    Public Sub CaricaComboRagioneSocialeDestinazione()
        Dim Appoggio As String

        ' Each combo's text is saved before its items are cleared and put back afterwards, so the
        ' destination currently shown survives the reload.
        Appoggio = RagioneSocialeDestinazione.Text
        RagioneSocialeDestinazione.Items.Clear()
        RagioneSocialeDestinazione.Text = Appoggio

        Appoggio = IndiceDestinazione.Text
        IndiceDestinazione.Items.Clear()
        IndiceDestinazione.Text = Appoggio

        ' With no client (index 0), both lists stay empty.
        If Val(IndiceAnagrafica.Text) = 0 Then Exit Sub

        ' Both combos are filled in the same order, sorted by destination name, so position i in
        ' RagioneSocialeDestinazione matches the Indice at position i in IndiceDestinazione. Rows
        ' with a null name are skipped in both, which keeps the positions aligned.
        Dim r() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("IndiceAnagrafica = " & Val(IndiceAnagrafica.Text), "RagioneSocialeDestinazione")
        For Each r_riga As DataRow In r
            If Not IsDBNull(r_riga("RagioneSocialeDestinazione")) Then
                RagioneSocialeDestinazione.Items.Add(r_riga("RagioneSocialeDestinazione").ToString)
                IndiceDestinazione.Items.Add(r_riga("Indice").ToString)
            End If
        Next
    End Sub

    Private Sub RagioneSocialeDestinazione_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.SelectedIndexChanged
        ' SelectedIndex is -1 when the name is typed rather than picked from the list.
        If RagioneSocialeDestinazione.SelectedIndex < 0 Then Exit Sub
        ' Relies on the parallel list built by CaricaComboRagioneSocialeDestinazione to turn the
        ' picked position into a destination Indice.
        IndiceDestinazione.Text = IndiceDestinazione.Items(RagioneSocialeDestinazione.SelectedIndex)
        CaricaDatiDestinazione()
    End Sub

    ''' <summary>
    ''' Come F_Documenti.InserisciDestinazionePredefinita.
    ''' </summary>
    Public Sub InserisciDestinazionePredefinita()
        Dim ricercaDestinazioni() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " and Predefinita = 1")
        If ricercaDestinazioni.Count > 0 Then
            ' If more than one destination is flagged as default, each one overwrites
            ' IndiceDestinazione and the last row returned wins. CaricaDatiDestinazione then loads
            ' it once.
            For i = 0 To ricercaDestinazioni.Length - 1 Step 1
                IndiceDestinazione.Text = ricercaDestinazioni(i).Item("Indice")
            Next
            CaricaDatiDestinazione()
        End If
    End Sub

    ''' <summary>
    ''' Come F_Documenti.CaricaDatiDestinazione, con la zona della destinazione.
    ''' </summary>
    Public Sub CaricaDatiDestinazione()
        ' An empty IndiceDestinazione is read as Indice 0. Neither branch changes
        ' IndiceDestinazione, so a value with no matching row stays in place while the other
        ' fields are emptied.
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
                ZonaDestinazione.Text = r_riga("ZonaDestinazione").ToString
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
            ZonaDestinazione.Text = ""
        End If
    End Sub

    Private Sub ResetCampiDestinazione_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetCampiDestinazione.Click
        ' Unlike the empty branch of CaricaDatiDestinazione, this also clears IndiceDestinazione.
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
        ZonaDestinazione.Text = ""
        RagioneSocialeDestinazione.Focus()
    End Sub

    Private Sub CopiaInDestinazione_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CopiaInDestinazione.Click
        ' The reset leaves IndiceDestinazione and CodiceDestinazione empty, so the copied address
        ' is not tied to any stored destination. ZonaDestinazione also stays empty.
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

    Private Sub StampaFoglioAdesivoPerPacchi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StampaFoglioAdesivoPerPacchi.Click
        ' A label cannot be printed without a recipient name; nothing is passed to the label form
        ' in that case.
        If RagioneSocialeDestinazione.Text = "" Then
            MsgBox("Attenzione la ragione sociale del destinatario dev'essere valorizzata!", vbCritical)
            Exit Sub
        End If

        g_RagioneSocialeEtichettePacchi = RagioneSocialeDestinazione.Text
        g_Riga1EtichettePacchi = IndirizzoDestinazione.Text

        ' For example, Cap 00100, Comune Roma and Provincia RM give "00100 Roma (RM)"; with no
        ' province the result is "00100 Roma".
        If Trim(ProvinciaDestinazione.Text) <> "" Then
            g_Riga2EtichettePacchi = CapDestinazione.Text & " " & ComuneDestinazione.Text & " (" & ProvinciaDestinazione.Text & ")"
        Else
            g_Riga2EtichettePacchi = CapDestinazione.Text & " " & ComuneDestinazione.Text
        End If

        g_Riga3EtichettePacchi = NoteDestinazione.Text

        ' F_Etichette is shown modally and receives the label text only through the
        ' g_...EtichettePacchi variables set above.
        F_Etichette.ShowDialog()
    End Sub

#End Region

#Region "Ricerca comuni"

    Public Sub ChiudiCampiRiceraComuni()
        ' Hides and empties the four result controls, so a later lookup or selection does not
        ' reuse a previous town's cap or province.
        ComuneTrovato.Visible = False
        ProvinciaTrovata.Visible = False
        CapTrovato.Visible = False
        ComuniTrovati.Visible = False
        ComuneTrovato.Text = ""
        ProvinciaTrovata.Text = ""
        CapTrovato.Text = ""
        ComuniTrovati.Text = ""
    End Sub

    Public Sub TrovaComuniDaCap()
        Dim CmdComuni As New OleDbCommand
        Dim NumeroComuni As Integer
        Dim MyReader1 As OleDbDataReader

        ComuniTrovati.Items.Clear()

        ' The shared connection is opened here and closed at the end of each lookup, so it has to
        ' be closed when the call starts.
        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select count(*) FROM Comuni where Cap = ? "
        ' OleDb matches ? placeholders by position, so "@Cap" is only a label. The parameter stays
        ' on the command and also serves the second query.
        CmdComuni.Parameters.AddWithValue("@Cap", Cap.Text)

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        NumeroComuni = CmdComuni.ExecuteScalar

        g_Comando = "Select * FROM Comuni where Cap = ? order by comune "

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        MyReader1 = CmdComuni.ExecuteReader

        ' With several towns for one cap, all of them go in the list and the cap and province
        ' labels keep the last row read. With one town, the single-result labels are filled
        ' directly. With none, every result control is hidden.
        If NumeroComuni <> 0 Then
            If NumeroComuni > 1 Then
                While MyReader1.Read = True
                    ComuniTrovati.Items.Add(MyReader1("Comune"))
                    CapTrovato.Text = MyReader1("Cap")
                    ProvinciaTrovata.Text = MyReader1("Provincia")
                    ComuneTrovato.Visible = False
                    ProvinciaTrovata.Visible = True
                    CapTrovato.Visible = True
                    ComuniTrovati.Visible = True
                    ComuniTrovati.Focus()
                End While
            Else
                MyReader1.Read()
                CapTrovato.Text = MyReader1("Cap")
                ComuneTrovato.Text = MyReader1("Comune")
                ProvinciaTrovata.Text = MyReader1("Provincia")
                ComuneTrovato.Visible = True
                ProvinciaTrovata.Visible = True
                CapTrovato.Visible = True
                ComuniTrovati.Visible = False
            End If
        Else
            ChiudiCampiRiceraComuni()
        End If

        ' The reader is closed before the connection it runs on.
        MyReader1.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub

    Public Sub TrovaComuniDaProvincia()
        Dim CmdComuni As New OleDbCommand
        Dim NumeroComuni As Integer
        Dim MyReader1 As OleDbDataReader

        ComuniTrovati.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select count(*) FROM Comuni where Provincia = ? "
        CmdComuni.Parameters.AddWithValue("@Provincia", Provincia.Text)

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        NumeroComuni = CmdComuni.ExecuteScalar

        g_Comando = "Select * FROM Comuni where Provincia = ? order by Comune "

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        MyReader1 = CmdComuni.ExecuteReader

        If NumeroComuni <> 0 Then
            ' In the list case CapTrovato is not set, because towns of one province can have
            ' different caps. The selection handlers then look the cap up by town name.
            If NumeroComuni > 1 Then
                While MyReader1.Read = True
                    ComuniTrovati.Items.Add(MyReader1("Comune"))
                    ProvinciaTrovata.Text = MyReader1("Provincia")
                    ComuneTrovato.Visible = False
                    ProvinciaTrovata.Visible = True
                    ComuniTrovati.Visible = True
                    ComuniTrovati.Focus()
                End While
            Else
                MyReader1.Read()
                ComuneTrovato.Text = MyReader1("Comune")
                ProvinciaTrovata.Text = MyReader1("Provincia")
                ComuneTrovato.Visible = True
                ProvinciaTrovata.Visible = True
                CapTrovato.Visible = True
                ComuniTrovati.Visible = False
            End If
        Else
            ChiudiCampiRiceraComuni()
        End If

        MyReader1.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub

    Public Sub TrovaCapDaComune()
        Dim CmdComuni As New OleDbCommand
        Dim MyReader1 As OleDbDataReader

        ComuniTrovati.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select Cap FROM Comuni where Comune = ? "
        CmdComuni.Parameters.AddWithValue("@Comune", Comune.Text)

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        MyReader1 = CmdComuni.ExecuteReader

        ' Takes the cap of the first matching row straight into Cap. For a town with several caps
        ' this is whichever row the database returns first; with no match, Cap is left unchanged.
        If MyReader1.HasRows Then
            MyReader1.Read()
            Cap.Text = MyReader1("Cap")
        End If

        MyReader1.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub

    Public Sub TrovaComuneDaComune()
        Dim CmdComuni As New OleDbCommand
        Dim MyReader1 As OleDbDataReader

        ComuniTrovati.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        ' Matches the full town name exactly. Because it runs on every key press, the result
        ' appears only once the whole name has been typed.
        g_Comando = "Select * FROM Comuni where Comune = ? "
        CmdComuni.Parameters.AddWithValue("@Comune", Comune.Text)

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        MyReader1 = CmdComuni.ExecuteReader

        If MyReader1.HasRows Then
            MyReader1.Read()
            CapTrovato.Text = MyReader1("Cap")
            ComuneTrovato.Text = MyReader1("Comune")
            ProvinciaTrovata.Text = MyReader1("Provincia")
            ComuneTrovato.Visible = True
            ProvinciaTrovata.Visible = True
            CapTrovato.Visible = True
            ComuniTrovati.Visible = False
        Else
            ChiudiCampiRiceraComuni()
        End If

        MyReader1.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub

    Private Sub Cap_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Cap.KeyUp
        ' Each lookup runs only while the other address fields are still empty, so an address
        ' already filled in raises no suggestions.
        If Comune.Text = "" Then
            TrovaComuniDaCap()
        End If
    End Sub

    Private Sub Comune_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Comune.KeyUp
        If Provincia.Text = "" And Cap.Text = "" Then
            TrovaComuneDaComune()
        End If
    End Sub

    Private Sub Provincia_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Provincia.KeyUp
        If Comune.Text = "" And Cap.Text = "" Then
            TrovaComuniDaProvincia()
        End If
    End Sub

    Private Sub ComuniTrovati_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ComuniTrovati.DoubleClick
        If ComuniTrovati.SelectedItems.Count > 0 Then
            Cap.Text = CapTrovato.Text
            Comune.Text = ComuniTrovati.SelectedItem.ToString
            Provincia.Text = ProvinciaTrovata.Text
            ' After a province search CapTrovato is empty, so the cap is taken from the chosen
            ' town's name.
            If Cap.Text = "" Then
                TrovaCapDaComune()
            End If
            ChiudiCampiRiceraComuni()
            Stato.Focus()
        End If
    End Sub

    Private Sub ComuniTrovati_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ComuniTrovati.KeyPress
        Dim ks As Short = Asc(e.KeyChar)
        ' Enter (13) applies the selected town, and Esc (27) closes the list without changing the
        ' address.
        If ks = 13 Then
            If ComuniTrovati.SelectedItems.Count > 0 Then
                ' The chosen town follows the case of Indirizzo: if the address is all capitals,
                ' for example "VIA ROMA 1", the cap, town and province are written in capitals
                ' too.
                If Indirizzo.Text = UCase(Indirizzo.Text) Then
                    Cap.Text = UCase(CapTrovato.Text)
                    Comune.Text = UCase(ComuniTrovati.SelectedItem.ToString)
                    Provincia.Text = UCase(ProvinciaTrovata.Text)
                Else
                    Cap.Text = CapTrovato.Text
                    Comune.Text = ComuniTrovati.SelectedItem.ToString
                    Provincia.Text = ProvinciaTrovata.Text
                End If

                If Cap.Text = "" Then
                    TrovaCapDaComune()
                End If
                ChiudiCampiRiceraComuni()
                Stato.Focus()
            Else
                ChiudiCampiRiceraComuni()
                Comune.Focus()
            End If
        End If
        If ks = 27 Then
            ChiudiCampiRiceraComuni()
            Comune.Focus()
        End If

        Dim c As Integer = Convert.ToInt32(e.KeyChar)
        ' Enter is marked handled so the list box does not process it again after the selection
        ' has been applied.
        e.Handled = (c = 13)
    End Sub

    Private Sub CodiceFiscale_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CodiceFiscale.KeyUp
        ' Only a 16-character code is checked. Shorter or longer input stays white while typing,
        ' so red appears only on a complete code that fails ControllaCF.
        If Len(CodiceFiscale.Text) = 16 Then
            If ControllaCF(CodiceFiscale.Text) = False Then
                CodiceFiscale.BackColor = Color.Red
            Else
                CodiceFiscale.BackColor = Color.White
            End If
        Else
            CodiceFiscale.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Come F_Documenti.TrovaComuniDaCap2 (destinazione).
    ''' </summary>
    Public Sub TrovaComuniDaCap2()
        ' Destination version of TrovaComuniDaCap, reading CapDestinazione and showing results in
        ' the controls ending in 2. Here the cap is joined into the SQL text through
        ' ConvertiInStringa rather than passed as a parameter.
        Dim Comando As New OleDbCommand
        ComuniTrovati2.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select count(*) FROM Comuni where Cap = '" & ConvertiInStringa(CapDestinazione.Text) & "' "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        Dim NumeroComuni As Integer = Comando.ExecuteScalar
        Dim Reader As OleDbDataReader

        g_Comando = "Select * FROM Comuni where Cap = '" & ConvertiInStringa(CapDestinazione.Text) & "' order by comune "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        Reader = Comando.ExecuteReader

        ' Same three cases as TrovaComuniDaCap: a list of towns sharing the cap, a single town, or
        ' nothing found.
        If NumeroComuni <> 0 Then
            If NumeroComuni > 1 Then
                Do While Reader.Read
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
        Reader.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub

    ''' <summary>
    ''' Come F_Documenti.TrovaComuniDaProvincia2 (destinazione).
    ''' </summary>
    Public Sub TrovaComuniDaProvincia2()
        ' Destination version of TrovaComuniDaProvincia, reading ProvinciaDestinazione and showing
        ' results in the controls ending in 2.
        Dim MySQLComune As New OleDb.OleDbCommand
        Dim MyReaderComune As OleDb.OleDbDataReader
        Dim Conteggio As Integer

        ComuniTrovati2.Items.Clear()
        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select count(*) FROM Comuni where Provincia = ? "
        MySQLComune.CommandText = g_Comando
        MySQLComune.Connection = ConnessioneDBCOMUNI
        ' The parameter is added once and is bound again when the second query runs with the new
        ' command text.
        MySQLComune.Parameters.AddWithValue("@Provincia", ProvinciaDestinazione.Text)

        Conteggio = MySQLComune.ExecuteScalar
        g_Comando = "Select * FROM Comuni where Provincia = ? order by Comune "
        MySQLComune.CommandText = g_Comando
        MySQLComune.Connection = ConnessioneDBCOMUNI
        MyReaderComune = MySQLComune.ExecuteReader

        ' As in TrovaComuniDaProvincia, the cap label is not filled when several towns are listed,
        ' since they can have different caps.
        If Conteggio <> 0 Then
            If Conteggio > 1 Then
                While MyReaderComune.Read
                    ComuniTrovati2.Items.Add(MyReaderComune("Comune"))
                    ProvinciaTrovata2.Text = MyReaderComune("Provincia")
                    ComuneTrovato2.Visible = False
                    ProvinciaTrovata2.Visible = True
                    ComuniTrovati2.Visible = True
                    ComuniTrovati2.Focus()
                End While
            Else
                MyReaderComune.Read()
                ComuneTrovato2.Text = MyReaderComune("Comune")
                ProvinciaTrovata2.Text = MyReaderComune("Provincia")
                ComuneTrovato2.Visible = True
                ProvinciaTrovata2.Visible = True
                CapTrovato2.Visible = True
                ComuniTrovati2.Visible = False
            End If
        Else
            ChiudiCampiRiceraComuni2()
        End If
        MyReaderComune.Close()

        ConnessioneDBCOMUNI.Close()
    End Sub

#End Region

End Class
