' Fills the customer part of the F_Documenti form from the in-memory TabellaAnagrafiche table and
' applies that customer's defaults to the document. CaricaDatiAnagrafica is the hub. It finds a
' row by the key named in CaricaDa, copies the row into the form controls, then resets the bank,
' destination, agent, collection-cost, expense, split-payment and withholding sections in a fixed
' order. While doing this it tracks whether totals must be recomputed, and recomputes them once at
' the end. ControllaEsistenzaAnagrafica and CercaAnagraficaDa only query the same table and do not
' change the customer fields. InserisciDestinazionePredefinita selects the default delivery
' address and hands off to CaricaDatiDestinazione.
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CaricaDa names the control whose current text is the lookup key: "Indice", "Codice",
    ''' "PartitaIva", "CodiceFiscale" or "RagioneSociale". Any other value skips the lookup, but
    ''' every step after the Select Case still runs against whatever the form already holds. When no
    ''' row matches, the customer fields keep their typed values, and the rest of the method still
    ''' clears and reloads the dependent sections.
    ''' </summary>
    Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)

        ' RicalcolaTotaleRighe is set by any section whose change affects the amounts.
        ' CalcolaTotali runs at most once, at the end, no matter how many sections set it.
        Dim RicalcolaTotaleIntestazione As Boolean = False
        Dim RicalcolaTotaleRighe As Boolean = False
        Dim ricercaCliente() As DataRow = Nothing

        Select Case CaricaDa
            Case "Indice"
                ' Val turns the text into a number, so blank or non-numeric text becomes 0 and
                ' "12abc" becomes 12. The filter is then "Indice = 12".
                ricercaCliente = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(Me.IndiceAnagrafica.Text) & "")
                If ricercaCliente.Count > 0 Then
                    ' Only the first matching row is copied, because of the Exit For below. If
                    ' several rows share a key, the order of the rows returned by Select decides
                    ' which one is used.
                    For i = 0 To ricercaCliente.Length - 1 Step 1
                        With ricercaCliente(i)
                            Me.IndiceAnagrafica.Text = .Item("Indice")
                            Me.CodiceAnagrafica.Text = .Item("Codice").ToString
                            Me.RagioneSociale.Text = .Item("RagioneSociale").ToString
                            Me.Cognome.Text = .Item("Cognome").ToString
                            Me.Nome.Text = .Item("Nome").ToString
                            Me.Indirizzo.Text = .Item("Indirizzo").ToString
                            Me.Cap.Text = .Item("Cap").ToString
                            Me.Comune.Text = .Item("Comune").ToString
                            Me.Provincia.Text = .Item("Provincia").ToString
                            Me.PartitaIva.Text = .Item("PartitaIva").ToString
                            Me.CodiceFiscale.Text = .Item("CodiceFiscale").ToString
                            Me.Stato.Text = .Item("Stato").ToString
                            Me.Altro.Text = .Item("Altro").ToString
                            Me.CodiceUfficio.Text = .Item("CodiceUfficio").ToString
                            Me.PEC.Text = .Item("PEC").ToString
                        End With
                        Exit For
                    Next
                End If
            Case "Codice"
                ricercaCliente = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & FunzioniGenerali.ConvertiInStringa(Me.CodiceAnagrafica.Text) & "'")
                If ricercaCliente.Count > 0 Then
                    For i = 0 To ricercaCliente.Length - 1 Step 1
                        With ricercaCliente(i)
                            Me.IndiceAnagrafica.Text = .Item("Indice")
                            Me.CodiceAnagrafica.Text = .Item("Codice").ToString
                            Me.RagioneSociale.Text = .Item("RagioneSociale").ToString
                            Me.Cognome.Text = .Item("Cognome").ToString
                            Me.Nome.Text = .Item("Nome").ToString
                            Me.Indirizzo.Text = .Item("Indirizzo").ToString
                            Me.Cap.Text = .Item("Cap").ToString
                            Me.Comune.Text = .Item("Comune").ToString
                            Me.Provincia.Text = .Item("Provincia").ToString
                            Me.PartitaIva.Text = .Item("PartitaIva").ToString
                            Me.CodiceFiscale.Text = .Item("CodiceFiscale").ToString
                            Me.Stato.Text = .Item("Stato").ToString
                            Me.Altro.Text = .Item("Altro").ToString
                            Me.CodiceUfficio.Text = .Item("CodiceUfficio").ToString
                            Me.PEC.Text = .Item("PEC").ToString
                        End With
                        Exit For
                    Next
                End If
            Case "PartitaIva"
                ' The VAT number matches whether it is stored with or without an "IT" prefix.
                ' Typing "12345" finds a row stored as "12345" or as "IT12345". The field is then
                ' overwritten with the stored form.
                ricercaCliente = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & FunzioniGenerali.ConvertiInStringa(Me.PartitaIva.Text) & "' or PartitaIva = 'IT" & FunzioniGenerali.ConvertiInStringa(Me.PartitaIva.Text) & "'")
                If ricercaCliente.Count > 0 Then
                    For i = 0 To ricercaCliente.Length - 1 Step 1
                        With ricercaCliente(i)
                            Me.IndiceAnagrafica.Text = .Item("Indice")
                            Me.CodiceAnagrafica.Text = .Item("Codice").ToString
                            Me.RagioneSociale.Text = .Item("RagioneSociale").ToString
                            Me.Cognome.Text = .Item("Cognome").ToString
                            Me.Nome.Text = .Item("Nome").ToString
                            Me.Indirizzo.Text = .Item("Indirizzo").ToString
                            Me.Cap.Text = .Item("Cap").ToString
                            Me.Comune.Text = .Item("Comune").ToString
                            Me.Provincia.Text = .Item("Provincia").ToString
                            Me.PartitaIva.Text = .Item("PartitaIva").ToString
                            Me.CodiceFiscale.Text = .Item("CodiceFiscale").ToString
                            Me.Stato.Text = .Item("Stato").ToString
                            Me.Altro.Text = .Item("Altro").ToString
                            Me.CodiceUfficio.Text = .Item("CodiceUfficio").ToString
                            Me.PEC.Text = .Item("PEC").ToString
                        End With
                        Exit For
                    Next
                End If
            Case "CodiceFiscale"
                ricercaCliente = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & FunzioniGenerali.ConvertiInStringa(Me.CodiceFiscale.Text) & "'")
                If ricercaCliente.Count > 0 Then
                    For i = 0 To ricercaCliente.Length - 1 Step 1
                        With ricercaCliente(i)
                            Me.IndiceAnagrafica.Text = .Item("Indice")
                            Me.CodiceAnagrafica.Text = .Item("Codice").ToString
                            Me.RagioneSociale.Text = .Item("RagioneSociale").ToString
                            Me.Cognome.Text = .Item("Cognome").ToString
                            Me.Nome.Text = .Item("Nome").ToString
                            Me.Indirizzo.Text = .Item("Indirizzo").ToString
                            Me.Cap.Text = .Item("Cap").ToString
                            Me.Comune.Text = .Item("Comune").ToString
                            Me.Provincia.Text = .Item("Provincia").ToString
                            Me.PartitaIva.Text = .Item("PartitaIva").ToString
                            Me.CodiceFiscale.Text = .Item("CodiceFiscale").ToString
                            Me.Stato.Text = .Item("Stato").ToString
                            Me.Altro.Text = .Item("Altro").ToString
                            Me.CodiceUfficio.Text = .Item("CodiceUfficio").ToString
                            Me.PEC.Text = .Item("PEC").ToString
                        End With
                        Exit For
                    Next
                End If
            Case "RagioneSociale"
                ' For a private person the company-name column is matched against surname and
                ' first name. Each is trimmed and joined by one space, so Cognome " ABC " and Nome
                ' "XYZ" look up "ABC XYZ". The RagioneSociale text box itself is ignored in this
                ' branch.
                If Me.UtentePrivato.Checked = True Then
                    ricercaCliente = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("RagioneSociale = '" & FunzioniGenerali.ConvertiInStringa(Trim(Me.Cognome.Text)) & " " & FunzioniGenerali.ConvertiInStringa(Trim(Me.Nome.Text)) & "'")
                    If ricercaCliente.Count > 0 Then
                        For i = 0 To ricercaCliente.Length - 1 Step 1
                            With ricercaCliente(i)
                                Me.IndiceAnagrafica.Text = .Item("Indice")
                                Me.CodiceAnagrafica.Text = .Item("Codice").ToString
                                Me.RagioneSociale.Text = .Item("RagioneSociale").ToString
                                Me.Cognome.Text = .Item("Cognome").ToString
                                Me.Nome.Text = .Item("Nome").ToString
                                Me.Indirizzo.Text = .Item("Indirizzo").ToString
                                Me.Cap.Text = .Item("Cap").ToString
                                Me.Comune.Text = .Item("Comune").ToString
                                Me.Provincia.Text = .Item("Provincia").ToString
                                Me.PartitaIva.Text = .Item("PartitaIva").ToString
                                Me.CodiceFiscale.Text = .Item("CodiceFiscale").ToString
                                Me.Stato.Text = .Item("Stato").ToString
                                Me.Altro.Text = .Item("Altro").ToString
                                Me.CodiceUfficio.Text = .Item("CodiceUfficio").ToString
                                Me.PEC.Text = .Item("PEC").ToString
                            End With
                            Exit For
                        Next
                    End If
                Else
                    ricercaCliente = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("RagioneSociale = '" & FunzioniGenerali.ConvertiInStringa(Me.RagioneSociale.Text) & "'")
                    If ricercaCliente.Count > 0 Then
                        For i = 0 To ricercaCliente.Length - 1 Step 1
                            With ricercaCliente(i)
                                Me.IndiceAnagrafica.Text = .Item("Indice")
                                Me.CodiceAnagrafica.Text = .Item("Codice").ToString
                                Me.RagioneSociale.Text = .Item("RagioneSociale").ToString
                                Me.Cognome.Text = .Item("Cognome").ToString
                                Me.Nome.Text = .Item("Nome").ToString
                                Me.Indirizzo.Text = .Item("Indirizzo").ToString
                                Me.Cap.Text = .Item("Cap").ToString
                                Me.Comune.Text = .Item("Comune").ToString
                                Me.Provincia.Text = .Item("Provincia").ToString
                                Me.PartitaIva.Text = .Item("PartitaIva").ToString
                                Me.CodiceFiscale.Text = .Item("CodiceFiscale").ToString
                                Me.Stato.Text = .Item("Stato").ToString
                                Me.Altro.Text = .Item("Altro").ToString
                                Me.CodiceUfficio.Text = .Item("CodiceUfficio").ToString
                                Me.PEC.Text = .Item("PEC").ToString
                            End With
                            Exit For
                        Next
                    End If
                End If
        End Select

        ' The dependent sections are refreshed for every call, whether or not a row was found, so
        ' that no values from the previous customer remain.
        PulisciCampiBanca()
        PulisciCampiBancaCliente()

        ' TipoAnagrafica, DescrizioneSpeseAnagrafica, SplitPaymentAnagrafica and the withholding
        ' members are read only after this call.
        ValorizzaVariabiliAnagrafica()

        If Me.TipoAnagrafica <> "" Then
            If Me.TipoAnagrafica = "AziendaPrivata" Then
                Me.AziendaPrivata.Checked = True
            End If
            If Me.TipoAnagrafica = "UtentePrivato" Then
                Me.UtentePrivato.Checked = True
            End If
            If Me.TipoAnagrafica = "PubblicaAmministrazione" Then
                Me.PubblicaAmministrazione.Checked = True
            End If
        Else
            ' Without a stored type, a loaded customer (index other than 0) defaults to
            ' AziendaPrivata. With index 0 the radio buttons are left as they are.
            If Val(Me.IndiceAnagrafica.Text) <> 0 Then
                Me.AziendaPrivata.Checked = True
            End If
        End If

        ' The destination fields are cleared first. If the new customer has no default
        ' destination, none of the old customer's address survives.
        Me.IndiceDestinazione.Text = ""
        Me.RagioneSocialeDestinazione.Text = ""
        Me.IndirizzoDestinazione.Text = ""
        Me.CapDestinazione.Text = ""
        Me.ComuneDestinazione.Text = ""
        Me.ProvinciaDestinazione.Text = ""
        Me.StatoDestinazione.Text = ""
        Me.TelefonoDestinazione.Text = ""
        Me.NoteDestinazione.Text = ""
        InserisciDestinazionePredefinita()

        ' This uses the withholding checkbox as it stands before the block further down sets it
        ' from the customer's data. That block calls AggiornaRitenutaAnagrafica again when it
        ' enables withholding.
        If Me.AbilitaEnasarco.Checked = True Then
            AggiornaEnasarcoAnagrafica()
        End If
        If Me.AbilitaRitenuta.Checked = True Then
            AggiornaRitenutaAnagrafica()
        End If

        CaricaParametriPagamento()

        ' Collection costs tied to the payment terms are loaded only for documents that are not
        ' DaTerzi and that have CreaCredito checked. Otherwise the three fields are emptied and
        ' the totals are flagged for recalculation.
        If Me.DaTerzi.Checked = False And Me.CreaCredito.Checked = True Then
            CaricaSpeseIncassoLegateAlPagamento()
        Else
            Me.DescrizioneSpeseIncasso.Text = ""
            Me.ImportoSpeseIncasso.Text = ""
            Me.CodiceIvaSpeseIncasso.Text = ""
            RicalcolaTotaleRighe = True
        End If

        ' InserisciRimuoviTabBanche decides which bank tabs exist. Bank data is loaded only if at
        ' least one of the two tabs is present afterwards.
        InserisciRimuoviTabBanche()
        If Me.TabControlVarie.TabPages.Contains(Me.TabPageBanca) = True Or Me.TabControlVarie.TabPages.Contains(Me.TabPageBancaCliente) = True Then
            CaricaDatiBancari()
        End If

        ' The row grid is resized before the customer's agent is loaded. Both steps happen only
        ' when the agent group box is shown.
        If Me.GroupBoxAgente.Visible = True Then
            DimensionaGrigliaRighe()
            CaricaAgenteAssociatoAnagrafica()
        End If

        ' A customer-specific expense description replaces the document expenses. The amount is
        ' formatted with g_DecimaliValuta decimals; with 2 decimals, 5 becomes "5.00" (the
        ' separator depends on the culture).
        If Me.DescrizioneSpeseAnagrafica <> "" Then
            Me.DescrizioneSpese.Text = Me.DescrizioneSpeseAnagrafica
            Me.IvaSpese.Text = Me.IvaSpeseAnagrafica
            Me.ImportoSpese.Text = FormatNumber(Me.ImportoSpeseAnagrafica, g_DecimaliValuta)
            RicalcolaTotaleRighe = True
        Else
            ' When the customer has no expenses, the totals are recomputed only if an amount was
            ' on screen before clearing. Clearing already-empty fields changes nothing.
            If Me.ImportoSpese.Text <> "" Then
                RicalcolaTotaleIntestazione = True
            End If
            Me.DescrizioneSpese.Text = ""
            Me.IvaSpese.Text = ""
            Me.ImportoSpese.Text = ""
            If RicalcolaTotaleIntestazione = True Then
                RicalcolaTotaleRighe = True
            End If
        End If

        ' When split payment is available, the customer's setting always overrides the checkbox,
        ' and totals are always flagged because VAT handling may change.
        If Me.SplitPayment.Visible = True Then
            If Me.SplitPaymentAnagrafica = True Then
                Me.SplitPayment.Checked = True
            Else
                Me.SplitPayment.Checked = False
            End If
            RicalcolaTotaleRighe = True
        End If

        ' Withholding is enabled only when both the rate and the calculation-base percentage are
        ' non-zero and the document is not DaTerzi. For example, 20 and 50 enable it, while 20 and
        ' 0 disable it and clear both fields.
        If Me.RitenutaDAccontoAnagrafica <> 0 And Me.PercentualeCalcoloRitenutaDAccontoAnagrafica <> 0 And Me.DaTerzi.Checked = False Then
            Me.AbilitaRitenuta.Checked = True
            Me.PercentualeRitenuta.Text = Me.RitenutaDAccontoAnagrafica
            Me.PercentualeCalcoloRitenuta.Text = Me.PercentualeCalcoloRitenutaDAccontoAnagrafica
            AggiornaRitenutaAnagrafica()
            RicalcolaTotaleRighe = True
        Else
            Me.AbilitaRitenuta.Checked = False
            Me.PercentualeRitenuta.Text = ""
            Me.PercentualeCalcoloRitenuta.Text = ""
        End If

        ' When the net-to-pay discount is active, its base label is set before CalcolaTotali runs.
        If RicalcolaTotaleRighe = True Then
            If Me.AbilitaScontoNettoDaPagare.Checked = True Then
                ValorizzaLabelBaseDiScontoNettoDaPagare()
            End If
            CalcolaTotali()
        End If

    End Sub

    ''' <summary>
    ''' Shows the "already present" warning when another row has the same company name but a
    ''' different code. The check runs only while Val(Me.Indice.Text) is 0, which includes blank or
    ''' non-numeric text; otherwise the warning box is hidden.
    ''' </summary>
    Sub ControllaEsistenzaAnagrafica(ByVal RagioneSocialeTMP As String, ByVal CodiceTMP As String)
        If Val(Me.Indice.Text) = 0 Then
            ' The Codice <> condition excludes the customer's own record, so re-entering the same
            ' customer's name does not raise the warning.
            Dim ricercaAnagrafica() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("RagioneSociale = '" & FunzioniGenerali.ConvertiInStringa(RagioneSocialeTMP) & "' and Codice <> '" & FunzioniGenerali.ConvertiInStringa(CodiceTMP) & "'")
            If ricercaAnagrafica.Count > 0 Then
                Me.InfoAnagrafica.Text = "Anagrafica già presente"
                Me.GroupBoxInfoAnagrafica.Visible = True
            Else
                Me.GroupBoxInfoAnagrafica.Visible = False
            End If
        Else
            Me.GroupBoxInfoAnagrafica.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if a matching row is found. The result is initialised to False, so an
    ''' unmatched CercaDa value returns False.
    ''' </summary>
    Function CercaAnagraficaDa(ByVal CercaDa As String) As Boolean
        CercaAnagraficaDa = False
        Select Case CercaDa
            Case ""
                ' The first branch matches the VAT text exactly, without the "IT" variant accepted
                ' by CaricaDatiAnagrafica.
                Dim ricercaAnagrafica() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & FunzioniGenerali.ConvertiInStringa(Me.PartitaIva.Text) & "'")
                If ricercaAnagrafica.Count > 0 Then
                    CercaAnagraficaDa = True
                End If
            Case ""
                Dim ricercaAnagrafica() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & FunzioniGenerali.ConvertiInStringa(Me.CodiceFiscale.Text) & "'")
                If ricercaAnagrafica.Count > 0 Then
                    CercaAnagraficaDa = True
                End If
        End Select
    End Function

    ''' <summary>
    ''' Looks up destinations flagged Predefinita = 1 for the current customer index. A blank or
    ''' non-numeric index goes through Val and becomes 0.
    ''' </summary>
    Sub InserisciDestinazionePredefinita()
        Dim ricercaDestinazioni() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaDestinazioniAnagrafica").Select("IndiceAnagrafica = " & Val(Me.IndiceAnagrafica.Text) & " and Predefinita = 1")
        If ricercaDestinazioni.Count > 0 Then
            ' There is no Exit For here, so when several destinations are flagged as default, the
            ' last row returned wins.
            For i = 0 To ricercaDestinazioni.Length - 1 Step 1
                With ricercaDestinazioni(i)
                    Me.IndiceDestinazione.Text = .Item("Indice")
                End With
            Next
        End If
        ' CaricaDatiDestinazione is called even when nothing matched. In that case
        ' IndiceDestinazione keeps whatever it held on entry, which is blank when called from
        ' CaricaDatiAnagrafica.
        CaricaDatiDestinazione()
    End Sub

End Class
