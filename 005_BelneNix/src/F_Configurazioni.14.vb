' Fills the configuration window from the row of TabellaConfigurazioni with the lowest Indice,
' then from values saved per computer and from the image loaders. Column names double as control
' names. Two name lists drive loops that find each control anywhere in the form, so a new column
' needs a control with the same name. Text columns are copied as text, and 1/0 columns become
' check boxes or radio buttons.
Imports MySql.Data.MySqlClient

Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Carica nei campi la configurazione in uso (riga di TabellaConfigurazioni salvata da
    ''' SalvaConfigurazione_Click), le immagini (logo, fine pagina A4/A5) e le impostazioni salvate per
    ''' questo computer.
    ''' </summary>
    Public Sub CaricaConfigurazioni()

        Dim Comando As New MySqlCommand
        Dim Riga As MySqlDataReader

        ' Campi di testo (TextBox o ComboBox con lo stesso nome della colonna)
        Dim CampiTesto() As String = {"RagioneSociale", "Indirizzo", "Cap", "Comune", "Provincia", "PIva", "CodiceFiscale", "Nazione", "Riga1", "Riga2", "Riga3",
            "PasswordProgramma", "DecimaliPrezzo", "DecimaliQta", "RitenutaAccontoProposta", "DimensioneCarattereRagioneSocialeInStampa", "NumeroCopieStampaDocumento",
            "TestoPredefinitoEmail", "DimensioneCarattereRigheInStampa", "FontRagioneSociale", "FontRighe", "DecimaliValuta", "DomandaRecuperoPassword",
            "RispostaRecuperoPassword", "SuggerimentoRecuperoPassword", "FormatoNumerazioneDocumenti", "DimensioneCarattereRigheDocumento",
            "DimensioneCarattereOggettoModelloSemplificato", "DimensioneCarattereDescrizioneModelloSemplificato", "PercentualeCalcoloRitenutaProposta",
            "ImportoMinimoLiquidazioneIva", "PercentualeRivalsaINPS", "PercentualeContributoCassaPrevidenziale", "CodiceRigaRivalsaINPS",
            "CodiceRigaContributoCassaPrevidenziale", "TipoCassaFatturaPA", "PEC", "CodiceUfficio", "DecimaliPrezzoIngresso", "DecimaliQtaIngresso",
            "MetodoDiCompressioneFile", "PercorsoAlternativoClientDiPosta", "ClausoleRiparazioni", "ClausoleInterventi", "EmailAziendaleRicevuteInterventi"}
        ' Caselle di controllo / opzioni salvate come 1/0
        Dim CampiSpunta() As String = {"VisualizzaIntestazioneInStampa", "VisualizzaLogoInStampa", "VisualizzaLogoInDocumenti", "VisualizzaLineaInStampa",
            "RagioneSocialeInCorsivo", "RigheInCorsivo", "RigheGrassetto", "RagioneSocialeGrassetto", "VisualizzaImmagineFinePaginaInDocumenti", "IT",
            "PredefinitoAcquisto", "PredefinitoAcquistoIvato", "PredefinitoVendita1", "PredefinitoVendita1Ivato", "PredefinitoVendita2", "PredefinitoVendita2Ivato",
            "PredefinitoVendita3", "PredefinitoVendita3Ivato", "PredefinitoVendita4", "PredefinitoVendita4Ivato", "PredefinitoVendita5", "PredefinitoVendita5Ivato",
            "SezioneTotaliInMinuscolo", "IvaPerCassa", "AbilitaMacro", "InserisciCassaMacro", "AbilitaRitenutaCassaMacro", "InserisciINPSMacro",
            "AbilitaRitenutaMacroINPS", "ApplicaRitenutaATutteLeRigheMacro", "AggiornaAutomaticamentePrezziArticoliComposti", "AbilitaGestioneEnasarco",
            "LogoFull", "InviaMailAClienteRiparazioni", "PubblicaStatoRiparazione"}

        ' If the table has no rows, every field keeps its form value, while the per-computer
        ' settings and the images below still load.
        g_Comando = "Select * from TabellaConfigurazioni ORDER BY Indice LIMIT 1"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Riga = Comando.ExecuteReader

        If Riga.Read Then

            For Each NomeCampo As String In CampiTesto
                ' Find searches nested containers too, and a name with no matching control fails
                ' on index 0. A null column leaves its control unchanged.
                If Not IsDBNull(Riga(NomeCampo)) Then Me.Controls.Find(NomeCampo, True)(0).Text = Riga(NomeCampo).ToString
            Next

            For Each NomeCampo As String In CampiSpunta
                ' Any non-zero number counts as on; null, "" and "0" count as off.
                Dim Valore As Boolean = Not IsDBNull(Riga(NomeCampo)) AndAlso Val(Riga(NomeCampo).ToString) <> 0
                Dim Campo As Control = Me.Controls.Find(NomeCampo, True)(0)
                If TypeOf Campo Is CheckBox Then
                    CType(Campo, CheckBox).Checked = Valore
                ElseIf TypeOf Campo Is RadioButton Then
                    ' A radio button is only ever set, never cleared: checking one clears the
                    ' others in its group, whereas clearing one could leave the group with none
                    ' checked.
                    If Valore Then CType(Campo, RadioButton).Checked = True
                End If
            Next
            ' When the row does not mark LogoFull, LogoStandard is chosen, so one of the two logo
            ' options is always checked.
            If Not LogoFull.Checked Then LogoStandard.Checked = True

            ' Each colour is stored as three columns. A null gives 0 through Val(""), so a missing
            ' colour shows as black, and any value outside 0–255 makes FromArgb throw.
            ColoreLinea.BackColor = Color.FromArgb(Val(Riga("ColoreLineaIntestazioneR").ToString), Val(Riga("ColoreLineaIntestazioneG").ToString), Val(Riga("ColoreLineaIntestazioneB").ToString))
            ColoreRagioneSociale.BackColor = Color.FromArgb(Val(Riga("ColoreRagioneSocialeR").ToString), Val(Riga("ColoreRagioneSocialeG").ToString), Val(Riga("ColoreRagioneSocialeB").ToString))
            ColoreRighe.BackColor = Color.FromArgb(Val(Riga("ColoreRigheR").ToString), Val(Riga("ColoreRigheG").ToString), Val(Riga("ColoreRigheB").ToString))

            ' Any value other than "Matricola" or "IMEI", null included, selects Seriale.
            Select Case Riga("NomeCodiceIdentificativoArticolo").ToString
                Case "Matricola" : NomeCodiceIdentificativoArticoloMatricola.Checked = True
                Case "IMEI" : NomeCodiceIdentificativoArticoloIMEI.Checked = True
                Case Else : NomeCodiceIdentificativoArticoloSeriale.Checked = True
            End Select

            ' The e-invoicing credentials are stored as UtenteFE and PasswordFE but are shown in
            ' CodiceClienteFE and PasswordFE.
            If Not IsDBNull(Riga("UtenteFE")) Then CodiceClienteFE.Text = Riga("UtenteFE").ToString
            If Not IsDBNull(Riga("PasswordFE")) Then PasswordFE.Text = Riga("PasswordFE").ToString

            ' The confirmation field starts equal to the loaded password, so both fields agree on
            ' load.
            ConfermaPasswordProgramma.Text = PasswordProgramma.Text
            g_PartitaIvaInseritaInConfigurazioni = PIva.Text

        End If
        ' The reader is closed before anything else runs on ConnessioneDB, which holds one open
        ' reader at a time.
        Riga.Close()
        Comando.Dispose()

        ' Stampante e client di posta sono salvati per computer
        If LeggiVarString(My.Computer.Name & "-" & "StampantePredefinita") <> "" Then
            ' The key is the computer name plus the setting, for example
            ' "PC1-StampantePredefinita". An empty stored value leaves the control's current text.
            StampantePredefinita.Text = LeggiVarString(My.Computer.Name & "-" & "StampantePredefinita")
        End If
        If LeggiVarString(My.Computer.Name & "-" & "ClientDiPostaPredefinito") <> "" Then
            ClientDiPostaPredefinito.Text = LeggiVarString(My.Computer.Name & "-" & "ClientDiPostaPredefinito")
        End If

        ' Unlike the two settings above, this key carries no computer name.
        AbilitaGestioneImpegnato.Checked = Converti10(LeggiVarInteger("F_Configurazioni_AbilitaGestioneImpegnato"))

        ' The images load last, after the reader has been closed.
        CaricaImmagine()
        CaricaImmagineFinePaginaDocumenti()
        CaricaImmagineFinePaginaDocumentiA5()
        CaricaImmaginiPrezziPredefiniti()

    End Sub

End Class
