' Loads one record of TabellaAnagrafiche into the form's controls, and saves UI state when the
' form closes. CaricaDatiAnagrafica builds a query on one of four keys, copies the first matching
' row into text boxes, check boxes and the GrigliaTipologiaAnagrafica grid, then closes the reader
' and runs the dependent loaders for bank, image, destinations, attachments and PA fields. It
' relies on shared state: the global g_Comando, the open ConnessioneDB connection,
' g_DecimaliValuta for money formatting, and the NonFareCodiceBancaAssociataSelectedIndexChanged
' flag. On closing, the form closes the print preview, refreshes F_ElencoAnagrafiche when a record
' was created, changed or deleted, and stores the active tab's name through ScriviVarString.
Imports MySql.Data.MySqlClient
Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CaricaDa picks the lookup key and must be exactly "Indice", "Codice", "PartitaIva" or
    ''' "CodiceFiscale". Any other value leaves g_Comando holding whatever text it held before, and
    ''' that earlier text is then executed.
    ''' </summary>
    Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)

        ' Every runtime error from here on is skipped and execution moves to the next statement.
        ' If ExecuteReader fails, Lettore stays Nothing, each later use of it errors and is
        ' skipped, and the tail loaders still run.
        On Error Resume Next

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim Lettore As MySql.Data.MySqlClient.MySqlDataReader

        If CaricaDa = "Indice" Then
            ' The index is concatenated rather than passed as a parameter. Val keeps only the
            ' leading number, so "12abc" gives 12 and an empty box gives 0.
            g_Comando = " select * from TabellaAnagrafiche where indice = " & Val(Indice.Text) & " "

        End If

        If CaricaDa = "Codice" Then
            g_Comando = " select * from TabellaAnagrafiche where codice = @Codice "
            Comando.Parameters.AddWithValue("@Codice", Codice.Text)
        End If


        If CaricaDa = "PartitaIva" Then
            ' One lookup matches a VAT number stored with or without the country prefix. For
            ' example, typing 01234567890 finds rows holding either 01234567890 or IT01234567890.
            g_Comando = " select * from TabellaAnagrafiche where PartitaIva = @PartitaIva" & _
                        " or PartitaIva = @PartitaIvaIT "
            Comando.Parameters.AddWithValue("@PartitaIva", PartitaIva.Text)
            Comando.Parameters.AddWithValue("@PartitaIvaIT", "IT" & PartitaIva.Text)
        End If

        If CaricaDa = "CodiceFiscale" Then
            g_Comando = " select * from TabellaAnagrafiche where CodiceFiscale = @CodiceFiscale "
            Comando.Parameters.AddWithValue("@CodiceFiscale", CodiceFiscale.Text)
        End If


        ' CommandText is taken from the shared g_Comando, and the parameters added above bind to
        ' it here.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader


        ' Only the first row is read. If several records share a PartitaIva or CodiceFiscale, the
        ' rest are ignored. With no row, every control keeps its previous value, but the steps
        ' after Lettore.Close still run.
        If Lettore.HasRows = True Then
            Lettore.Read()

            ' For the three non-index lookups, the Indice box is overwritten with the found
            ' record's key. For an "Indice" lookup the box already holds it.
            If CaricaDa = "Codice" Then
                Indice.Text = "" & Lettore("Indice")
            End If

            If CaricaDa = "PartitaIva" Then
                Indice.Text = "" & Lettore("Indice")
            End If

            If CaricaDa = "CodiceFiscale" Then
                Indice.Text = "" & Lettore("Indice")
            End If

            Attiva.Checked = Converti10(Lettore("Attiva"))

            ' Rows 0, 1, 2 and later 3 of the grid's column 1 mirror the Cliente, Fornitore,
            ' Vettore and Dipendente columns. Any value other than 1 unchecks the row.
            If Lettore("Cliente") = 1 Then
                GrigliaTipologiaAnagrafica.Rows(0).Cells(1).Value = True
            Else
                GrigliaTipologiaAnagrafica.Rows(0).Cells(1).Value = False
            End If

            If Lettore("Fornitore") = 1 Then
                GrigliaTipologiaAnagrafica.Rows(1).Cells(1).Value = True
            Else
                GrigliaTipologiaAnagrafica.Rows(1).Cells(1).Value = False
            End If

            If Lettore("Vettore") = 1 Then
                GrigliaTipologiaAnagrafica.Rows(2).Cells(1).Value = True
            Else
                GrigliaTipologiaAnagrafica.Rows(2).Cells(1).Value = False
            End If

            ' Concatenating with "" turns a DBNull column into an empty string, so a NULL field
            ' clears the box instead of leaving stale text.
            Codice.Text = "" & Lettore("Codice")
            RagioneSociale.Text = "" & Lettore("RagioneSociale")
            Cognome.Text = "" & Lettore("Cognome")
            Nome.Text = "" & Lettore("Nome")
            Indirizzo.Text = "" & Lettore("Indirizzo")
            Cap.Text = "" & Lettore("Cap")
            Comune.Text = "" & Lettore("Comune")
            Provincia.Text = "" & Lettore("Provincia")
            PartitaIva.Text = "" & Lettore("PartitaIva")
            CodiceFiscale.Text = "" & Lettore("CodiceFiscale")
            NumeroIscrizioneAlbo.Text = "" & Lettore("NumeroIscrizioneAlbo")
            NumeroRea.Text = "" & Lettore("NumeroRea")
            Stato.Text = "" & Lettore("Stato")

            ' A non-null birth date is shown in its default string form for the current culture.
            If Not IsDBNull(Lettore("DataNascita")) Then
                DataNascita.Text = "" & Lettore("DataNascita")
            Else
                DataNascita.Text = ""
            End If

            LuogoNascita.Text = "" & Lettore("LuogoNascita")
            StatoNascita.Text = "" & Lettore("StatoNascita")
            RiferimentoPersona.Text = "" & Lettore("RiferimentoPersona")
            TelefonoCasa.Text = "" & Lettore("TelefonoCasa")
            TelefonoUfficio.Text = "" & Lettore("TelefonoUfficio")
            CellularePrivato.Text = "" & Lettore("CellularePrivato")
            CellulareUfficio.Text = "" & Lettore("CellulareUfficio")
            Fax.Text = "" & Lettore("Fax")
            Email1.Text = "" & Lettore("Email1")
            PredefinitoEmail1.Checked = Converti10(Lettore("PredefinitoEmail1"))
            Email2.Text = "" & Lettore("Email2")
            PredefinitoEmail2.Checked = Converti10(Lettore("PredefinitoEmail2"))
            SitoWeb1.Text = "" & Lettore("SitoWeb1")
            PredefinitoSitoWeb1.Checked = Converti10(Lettore("PredefinitoSitoWeb1"))
            SitoWeb2.Text = "" & Lettore("SitoWeb2")
            PredefinitoSitoWeb2.Checked = Converti10(Lettore("PredefinitoSitoWeb2"))
            Note.Text = "" & Lettore("Note")


            Maschio.Checked = Converti10(Lettore("Maschio"))
            Femmina.Checked = Converti10(Lettore("Femmina"))


            Campo1.Text = "" & Lettore("Campo1")
            Campo2.Text = "" & Lettore("Campo2")
            Campo3.Text = "" & Lettore("Campo3")
            Campo4.Text = "" & Lettore("Campo4")
            Campo5.Text = "" & Lettore("Campo5")
            Campo6.Text = "" & Lettore("Campo6")
            Campo7.Text = "" & Lettore("Campo7")
            Campo8.Text = "" & Lettore("Campo8")
            Campo9.Text = "" & Lettore("Campo9")

            Banca.Text = "" & Lettore("Banca")
            Agenzia.Text = "" & Lettore("Agenzia")
            Iban.Text = "" & Lettore("Iban")
            Bic.Text = "" & Lettore("Bic")
            NoteBanca.Text = "" & Lettore("NoteBanca")

            ' The flag is raised only while CodiceBancaAssociata.Text is assigned and is lowered
            ' right after. The bank details are loaded once, by CaricaDatiBancaDaCodice, after the
            ' reader is closed.
            NonFareCodiceBancaAssociataSelectedIndexChanged = True
            If Not IsDBNull(Lettore("CodiceBancaAssociata")) Then
                CodiceBancaAssociata.Text = "" & Lettore("CodiceBancaAssociata")
            Else
                CodiceBancaAssociata.Text = ""
            End If

            NonFareCodiceBancaAssociataSelectedIndexChanged = False



            If Not IsDBNull(Lettore("CodicePagamento")) Then
                CodicePagamento.Text = "" & Lettore("CodicePagamento")
            Else
                CodicePagamento.Text = ""
            End If

            If Not IsDBNull(Lettore("Pagamento")) Then
                Pagamento.Text = "" & Lettore("Pagamento")
            Else
                Pagamento.Text = ""
            End If

            If Not IsDBNull(Lettore("Listino")) Then
                Listino.Text = "" & Lettore("Listino")
            Else
                Listino.Text = ""
            End If

            ' A discount of zero is shown as a blank box rather than "0". For example, 0 gives ""
            ' and 5 gives "5". Sconto2 follows the same rule.
            If Not IsDBNull(Lettore("Sconto1")) Then
                If Lettore("Sconto1") = 0 Then
                    Sconto1.Text = ""
                Else
                    Sconto1.Text = "" & Lettore("Sconto1")
                End If
            Else
                Sconto1.Text = ""
            End If

            If Not IsDBNull(Lettore("Sconto2")) Then
                If Lettore("Sconto2") = 0 Then
                    Sconto2.Text = ""
                Else
                    Sconto2.Text = "" & Lettore("Sconto2")
                End If
            Else
                Sconto2.Text = ""
            End If

            If Not IsDBNull(Lettore("CodiceIva")) Then
                CodiceIva.Text = "" & Lettore("CodiceIva")
            Else
                CodiceIva.Text = ""
            End If

            If Not IsDBNull(Lettore("CodiceAgente")) Then
                CodiceAgente.Text = "" & Lettore("CodiceAgente")
            Else
                CodiceAgente.Text = ""
            End If

            If Not IsDBNull(Lettore("Agente")) Then
                Agente.Text = "" & Lettore("Agente")
            Else
                Agente.Text = ""
            End If

            If Not IsDBNull(Lettore("ImportoFido")) Then
                ' The credit limit is formatted with g_DecimaliValuta decimals and grouping from
                ' the current culture. For example, 1500 with 2 decimals shows as 1,500.00 under
                ' an English culture.
                ImportoFido.Text = FormatNumber(Lettore("ImportoFido"), g_DecimaliValuta)
            Else
                ImportoFido.Text = ""
            End If

            If Not IsDBNull(Lettore("NoteFido")) Then
                NoteFido.Text = "" & Lettore("NoteFido")
            Else
                NoteFido.Text = ""
            End If

            If Not IsDBNull(Lettore("BloccaSuperamentoFido")) Then
                BloccaSuperamentoFido.Checked = Converti10(Lettore("BloccaSuperamentoFido"))
            Else
                BloccaSuperamentoFido.Checked = False
            End If

            If Not IsDBNull(Lettore("BloccaSuperamentoFidoSoloSeAmministratore")) Then
                SoloSeAmministratore.Checked = Converti10(Lettore("BloccaSuperamentoFidoSoloSeAmministratore"))
            Else
                SoloSeAmministratore.Checked = False
            End If

            ' Unlike the Cliente, Fornitore and Vettore columns above, Dipendente is checked for
            ' NULL first. A NULL value leaves grid row 3 unchecked.
            If Not IsDBNull(Lettore("Dipendente")) Then
                If Lettore("Dipendente") = 1 Then
                    GrigliaTipologiaAnagrafica.Rows(3).Cells(1).Value = True
                Else
                    GrigliaTipologiaAnagrafica.Rows(3).Cells(1).Value = False
                End If
            Else
                GrigliaTipologiaAnagrafica.Rows(3).Cells(1).Value = False
            End If



            If Not IsDBNull(Lettore("PubblicaAmministrazione")) Then
                PubblicaAmministrazione.Checked = Converti10(Lettore("PubblicaAmministrazione"))
            Else
                PubblicaAmministrazione.Checked = False
            End If

            If Not IsDBNull(Lettore("AziendaPrivata")) Then
                AziendaPrivata.Checked = Converti10(Lettore("AziendaPrivata"))
            Else
                AziendaPrivata.Checked = False
            End If

            If Not IsDBNull(Lettore("CodiceUfficio")) Then
                CodiceUfficio.Text = "" & Lettore("CodiceUfficio")
            Else
                CodiceUfficio.Text = ""
            End If

            If Not IsDBNull(Lettore("PEC")) Then
                PEC.Text = "" & Lettore("PEC")
            Else
                PEC.Text = ""
            End If

            If Not IsDBNull(Lettore("IndirizzoStabileOrganizzazione")) Then
                IndirizzoStabileOrganizzazione.Text = "" & Lettore("IndirizzoStabileOrganizzazione")
            Else
                IndirizzoStabileOrganizzazione.Text = ""
            End If

            If Not IsDBNull(Lettore("CapStabileOrganizzazione")) Then
                CapStabileOrganizzazione.Text = "" & Lettore("CapStabileOrganizzazione")
            Else
                CapStabileOrganizzazione.Text = ""
            End If

            If Not IsDBNull(Lettore("ComuneStabileOrganizzazione")) Then
                ComuneStabileOrganizzazione.Text = "" & Lettore("ComuneStabileOrganizzazione")
            Else
                ComuneStabileOrganizzazione.Text = ""
            End If

            If Not IsDBNull(Lettore("NazioneStabileOrganizzazione")) Then
                NazioneStabileOrganizzazione.Text = "" & Lettore("NazioneStabileOrganizzazione")
            Else
                NazioneStabileOrganizzazione.Text = ""
            End If

            If Not IsDBNull(Lettore("DescrizioneSpese")) Then
                DescrizioneSpese.Text = "" & Lettore("DescrizioneSpese")
            Else
                DescrizioneSpese.Text = ""
            End If

            If Not IsDBNull(Lettore("IvaSpese")) Then
                IvaSpese.Text = "" & Lettore("IvaSpese")
            Else
                IvaSpese.Text = ""
            End If

            If Not IsDBNull(Lettore("ImportoSpese")) Then
                ' Formatted the same way as ImportoFido: g_DecimaliValuta decimals, with culture
                ' separators.
                ImportoSpese.Text = FormatNumber(Lettore("ImportoSpese"), g_DecimaliValuta)
            Else
                ImportoSpese.Text = ""
            End If

            If Not IsDBNull(Lettore("Altro")) Then
                Altro.Text = "" & Lettore("Altro")
            Else
                Altro.Text = ""
            End If

            If Not IsDBNull(Lettore("DicituraIva")) Then
                DicituraIva.Text = "" & Lettore("DicituraIva")
            Else
                DicituraIva.Text = ""
            End If

            If Not IsDBNull(Lettore("UtentePrivato")) Then
                UtentePrivato.Checked = Converti10(Lettore("UtentePrivato"))
            Else
                UtentePrivato.Checked = False
            End If

            If Not IsDBNull(Lettore("AvvisaSuperamentoFidoInTuttiIDocumenti")) Then
                AvvisaSuperamentoFidoInTuttiIDocumenti.Checked = Converti10(Lettore("AvvisaSuperamentoFidoInTuttiIDocumenti"))
            Else
                AvvisaSuperamentoFidoInTuttiIDocumenti.Checked = False
            End If

            If Not IsDBNull(Lettore("SplitPayment")) Then
                SplitPayment.Checked = Converti10(Lettore("SplitPayment"))
            Else
                SplitPayment.Checked = False
            End If

            If Not IsDBNull(Lettore("ApplicaRitenutaATutteLeRighe")) Then
                ApplicaRitenutaATutteLeRighe.Checked = Converti10(Lettore("ApplicaRitenutaATutteLeRighe"))
            Else
                ApplicaRitenutaATutteLeRighe.Checked = False
            End If

            If Not IsDBNull(Lettore("RitenutaAcconto")) Then
                RitenutaAcconto.Text = "" & Lettore("RitenutaAcconto")
            Else
                RitenutaAcconto.Text = ""
            End If

            If Not IsDBNull(Lettore("PercentualeCalcoloRitenuta")) Then
                PercentualeCalcoloRitenuta.Text = "" & Lettore("PercentualeCalcoloRitenuta")
            Else
                PercentualeCalcoloRitenuta.Text = ""
            End If

            If Not IsDBNull(Lettore("ScontoTEXT")) Then
                ScontoTEXT.Text = "" & Lettore("ScontoTEXT")
            Else
                ScontoTEXT.Text = ""
            End If


            If Not IsDBNull(Lettore("CreazioneMultiplaDocumenti")) Then
                CreazioneMultiplaDocumenti.Checked = Converti10(Lettore("CreazioneMultiplaDocumenti"))
            Else
                CreazioneMultiplaDocumenti.Checked = False
            End If

        End If

        ' The reader must be closed at this point, because MySql.Data allows only one open reader
        ' per connection and ConnessioneDB would otherwise stay busy.
        Lettore.Close()

        ' These loaders run whether or not a row was found, so they see whatever values the
        ' controls hold at this moment.
        CaricaDatiBancaDaCodice()

        CaricaImmagine()
        CaricaDestinazioni()

        AggiornaLabelAllegati()

        AggiornaSituazioneCampiPA()

        ' Resetting the duplicate-record highlight, the warning label and Modificato comes last,
        ' after every field has been assigned, so a freshly loaded record starts out unmodified.
        CodiceFiscale.BackColor = Color.White
        PartitaIva.BackColor = Color.White
        AttenzioneAnagraficaEsistente.Visible = False
        Modificato = False

        ' Normal error propagation is restored for the caller.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Closing tidies up linked forms and remembers the selected tab for the next opening. Errors
    ''' at any step are skipped so that closing is never interrupted.
    ''' </summary>
    Private Sub F_SchedaAnagrafica_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next

        ' The print preview window is closed together with this form.
        F_AnteprimaDiStampa.Close()

        g_AperturaConInvio = False
        ' And does not short-circuit, so all three flags are evaluated every time. The list is
        ' refreshed only while it is visible and at least one record was deleted, created or
        ' changed.
        If F_ElencoAnagrafiche.Visible = True And (AnagraficaCancellata Or AnagraficaCreata Or AnagraficaModificata) Then
            F_ElencoAnagrafiche.AggiornaGrigliaNEW()
            ' The flag is set so F_ElencoAnagrafiche knows a refresh was requested from here.
            g_AggiornaF_ElencoAnagraficheInActivated = True
        End If

        ' The selected tab's Name is stored under the key "F_SchedaAnagrafica_TabSelezionato". If
        ' no tab is selected, the resulting error is skipped and nothing is saved.
        ScriviVarString("F_SchedaAnagrafica_TabSelezionato", TabControl1.SelectedTab.Name)

        On Error GoTo 0


    End Sub


End Class
