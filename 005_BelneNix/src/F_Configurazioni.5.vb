' Saves the general settings on this form into TabellaConfigurazioni and then passes the new
' values to the running program. The click handler validates the fields and reduces the table to
' the row with indice 1. It then stores the images, corrects check boxes that depend on those
' images, and builds one SQL text that updates that row or inserts it, depending on whether a read
' finds it. After the write it stores values for this computer, refreshes the global logo and
' image flags, and restarts the loading worker of F_PrimoAvvio when any image exists. The check
' box corrections must happen before the SQL text is built, because the stored flags are read from
' those controls.
Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Everything runs on the UI thread against the shared ConnessioneDB connection. The statement
    ''' is built in the shared g_Comando, so after this handler g_Comando holds the UPDATE or INSERT
    ''' text without the part appended just before execution.
    ''' </summary>
    Private Sub SalvaConfigurazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaConfigurazione.Click
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim RoUser As MySql.Data.MySqlClient.MySqlDataReader

        ' If ControllaCampi returns False, the handler leaves at once, and the database, the
        ' images and every global flag stay as they were.
        If Not ControllaCampi() Then
            Exit Sub
        End If

        ' Only a value other than 2 triggers the question. Answering No keeps the typed value,
        ' which Val later writes as is. For example, "3" asks the question; Yes rewrites the box
        ' to "2", so DecimaliValuta is stored as 2, while No stores 3.
        If ConvertiInNumero(DecimaliValuta.Text) <> 2 Then
            If MsgBox("Attenzione si è deciso di impostare i decimali della valuta a " & DecimaliValuta.Text & ", reimpostarli correttamente a 2?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                DecimaliValuta.Text = "2"
            End If
        End If

        ' The wait cursor stays until the normal end of the handler, where it is put back just
        ' before the confirmation dialog opens.
        Me.Cursor = Cursors.WaitCursor

        'cancello tutte le configurazioni presenti (devono essere solo quella in uso)
        g_Comando = "DELETE from TabellaConfigurazioni where indice <> 1"
        ' Every row except indice 1 is deleted, so the table then holds at most one row. The
        ' UPDATE built below has no WHERE clause and relies on this to change only that row.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        'salvo le immagini in tabella
        SalvaImmagine()
        SalvaImmagineFinePaginaDocumenti()
        SalvaImmagineFinePaginaDocumentiA5()

        ' These corrections change controls that are read while the SQL text is built, so they
        ' must stay before it. Without them, a missing logo could still be saved as shown in print
        ' and in documents.
        If LogoAziendaFull.Image Is Nothing Then
            LogoStandard.Checked = True
        End If
        ' Both logo boxes must be empty for the two display flags to be cleared. A single image in
        ' either box keeps the flags as the user set them.
        If LogoAzienda.Image Is Nothing And LogoAziendaFull.Image Is Nothing Then
            VisualizzaLogoInStampa.Checked = False
            VisualizzaLogoInDocumenti.Checked = False
        End If

        ' The same rule applies to the page-end images: the flag is cleared only when neither the
        ' normal nor the A5 image is present.
        If ImmagineFinePaginaDocumenti.Image Is Nothing And ImmagineFinePaginaDocumentiA5.Image Is Nothing Then
            VisualizzaImmagineFinePaginaInDocumenti.Checked = False
        End If

        ' Reading row 1 decides the branch. A row found means the row is rewritten with UPDATE; no
        ' row, as in an empty table, means a new row is created with INSERT.
        g_Comando = "Select Indice from TabellaConfigurazioni where indice = 1 "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        RoUser = Comando.ExecuteReader

        ' The reader stays open while the string is built and is closed only after both branches,
        ' before the statement runs on the same connection.
        If RoUser.HasRows Then
            g_Comando = "UPDATE TabellaConfigurazioni SET "
            ' Text settings go through ConvertiInStringa and are wrapped in single quotes.
            ' Numbers, check states and colours are written without quotes.
            g_Comando = g_Comando & "RagioneSociale = '" & ConvertiInStringa(RagioneSociale.Text) & "', "
            g_Comando = g_Comando & "Indirizzo = '" & ConvertiInStringa(Indirizzo.Text) & "', "
            g_Comando = g_Comando & "Cap = '" & ConvertiInStringa(Cap.Text) & "', "
            g_Comando = g_Comando & "Comune = '" & ConvertiInStringa(Comune.Text) & "', "
            g_Comando = g_Comando & "Provincia = '" & ConvertiInStringa(Provincia.Text) & "', "
            g_Comando = g_Comando & "PIva = '" & ConvertiInStringa(PIva.Text) & "', "
            g_Comando = g_Comando & "CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "', "
            g_Comando = g_Comando & "Nazione = '" & ConvertiInStringa(Nazione.Text) & "', "
            g_Comando = g_Comando & "Riga1 = '" & ConvertiInStringa(Riga1.Text) & "', "
            g_Comando = g_Comando & "Riga2 = '" & ConvertiInStringa(Riga2.Text) & "', "
            g_Comando = g_Comando & "Riga3 = '" & ConvertiInStringa(Riga3.Text) & "', "
            g_Comando = g_Comando & "PasswordProgramma = '" & Trim(ConvertiInStringa(PasswordProgramma.Text)) & "', "
            ' Joining a CheckState to a string gives the enum's number: Unchecked gives 0, Checked
            ' gives 1 and Indeterminate gives 2. That number is what the column receives.
            g_Comando = g_Comando & "VisualizzaIntestazioneInStampa = " & VisualizzaIntestazioneInStampa.CheckState & ", "
            g_Comando = g_Comando & "VisualizzaLogoInStampa = " & VisualizzaLogoInStampa.CheckState & ","
            g_Comando = g_Comando & "VisualizzaLogoInDocumenti = " & VisualizzaLogoInDocumenti.CheckState & ","
            ' Val reads the leading number of the text and returns 0 for empty text. For example,
            ' "3 dec" is saved as 3 and "" as 0.
            g_Comando = g_Comando & "DecimaliPrezzo = " & Val(DecimaliPrezzo.Text) & ","
            g_Comando = g_Comando & "DecimaliQta = " & Val(DecimaliQta.Text) & ", "
            ' Colour components are bytes from 0 to 255, so each channel of the back colour goes
            ' into its own integer column. A pure red line is stored as 255, 0, 0.
            g_Comando = g_Comando & "ColoreLineaIntestazioneR = " & Val(ColoreLinea.BackColor.R) & ","
            g_Comando = g_Comando & "ColoreLineaIntestazioneG = " & Val(ColoreLinea.BackColor.G) & ","
            g_Comando = g_Comando & "ColoreLineaIntestazioneB = " & Val(ColoreLinea.BackColor.B) & ","
            ' Str always uses a period as the decimal separator and puts a space before values
            ' that are not negative. If ConvertiInNumero returns 20.5, the SQL receives " 20.5"
            ' whatever the regional settings, where a comma would break the value list.
            g_Comando = g_Comando & "RitenutaAccontoProposta = " & Str(ConvertiInNumero(RitenutaAccontoProposta.Text)) & ","
            g_Comando = g_Comando & "VisualizzaLineaInStampa = " & VisualizzaLineaInStampa.CheckState & ", "
            g_Comando = g_Comando & "DimensioneCarattereRagioneSocialeInStampa = " & Val(DimensioneCarattereRagioneSocialeInStampa.Text) & ", "
            g_Comando = g_Comando & "NumeroCopieStampaDocumento = " & Val(NumeroCopieStampaDocumento.Text) & ", "
            g_Comando = g_Comando & "TestoPredefinitoEmail = '" & ConvertiInStringa(TestoPredefinitoEmail.Text) & "', "
            g_Comando = g_Comando & "StampantePredefinita = '" & ConvertiInStringa(StampantePredefinita.Text) & "', "
            g_Comando = g_Comando & "RagioneSocialeInCorsivo = " & RagioneSocialeInCorsivo.CheckState & ", "
            g_Comando = g_Comando & "RigheInCorsivo = " & RigheInCorsivo.CheckState & ", "
            g_Comando = g_Comando & "DimensioneCarattereRigheInStampa = " & Val(DimensioneCarattereRigheInStampa.Text) & ", "
            g_Comando = g_Comando & "RigheGrassetto = " & RigheGrassetto.CheckState & ", "
            g_Comando = g_Comando & "RagioneSocialeGrassetto = " & RagioneSocialeGrassetto.CheckState & ", "
            g_Comando = g_Comando & "FontRagioneSociale = '" & ConvertiInStringa(FontRagioneSociale.Text) & "', "
            g_Comando = g_Comando & "FontRighe = '" & ConvertiInStringa(FontRighe.Text) & "', "
            g_Comando = g_Comando & "ColoreRagioneSocialeR = " & Val(ColoreRagioneSociale.BackColor.R) & ","
            g_Comando = g_Comando & "ColoreRagioneSocialeG = " & Val(ColoreRagioneSociale.BackColor.G) & ","
            g_Comando = g_Comando & "ColoreRagioneSocialeB = " & Val(ColoreRagioneSociale.BackColor.B) & ", "
            g_Comando = g_Comando & "ColoreRigheR = " & Val(ColoreRighe.BackColor.R) & ","
            g_Comando = g_Comando & "ColoreRigheG = " & Val(ColoreRighe.BackColor.G) & ","
            g_Comando = g_Comando & "ColoreRigheB = " & Val(ColoreRighe.BackColor.B) & ", "
            g_Comando = g_Comando & "VisualizzaImmagineFinePaginaInDocumenti = " & VisualizzaImmagineFinePaginaInDocumenti.CheckState & ", "
            g_Comando = g_Comando & "DecimaliValuta = " & Val(DecimaliValuta.Text) & ", "
            g_Comando = g_Comando & "DomandaRecuperoPassword = '" & Trim(ConvertiInStringa(DomandaRecuperoPassword.Text)) & "', "
            g_Comando = g_Comando & "RispostaRecuperoPassword = '" & Trim(ConvertiInStringa(RispostaRecuperoPassword.Text)) & "', "
            g_Comando = g_Comando & "SuggerimentoRecuperoPassword = '" & Trim(ConvertiInStringa(SuggerimentoRecuperoPassword.Text)) & "', "
            g_Comando = g_Comando & "FormatoNumerazioneDocumenti = '" & Trim(ConvertiInStringa(FormatoNumerazioneDocumenti.Text)) & "', "
            g_Comando = g_Comando & "IT = " & IT.CheckState & ", "
            ' Each checked option appends its own assignment. If none is checked, the column is
            ' left out of the UPDATE and keeps its stored value.
            If NomeCodiceIdentificativoArticoloSeriale.Checked = True Then
                g_Comando = g_Comando & "NomeCodiceIdentificativoArticolo = 'Seriale', "
            End If
            If NomeCodiceIdentificativoArticoloMatricola.Checked = True Then
                g_Comando = g_Comando & "NomeCodiceIdentificativoArticolo = 'Matricola', "
            End If
            If NomeCodiceIdentificativoArticoloIMEI.Checked = True Then
                g_Comando = g_Comando & "NomeCodiceIdentificativoArticolo = 'IMEI', "
            End If
            g_Comando = g_Comando & "ClientDiPostaPredefinito = '" & ConvertiInStringa(ClientDiPostaPredefinito.Text) & "', "
            ' The result of ConvertiTrueFalse is placed without quotes, so it has to be a literal
            ' the column accepts directly.
            g_Comando = g_Comando & "PredefinitoAcquisto = " & ConvertiTrueFalse(PredefinitoAcquisto.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoAcquistoIvato = " & ConvertiTrueFalse(PredefinitoAcquistoIvato.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita1 = " & ConvertiTrueFalse(PredefinitoVendita1.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita1Ivato = " & ConvertiTrueFalse(PredefinitoVendita1Ivato.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita2 = " & ConvertiTrueFalse(PredefinitoVendita2.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita2Ivato = " & ConvertiTrueFalse(PredefinitoVendita2Ivato.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita3 = " & ConvertiTrueFalse(PredefinitoVendita3.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita3Ivato = " & ConvertiTrueFalse(PredefinitoVendita3Ivato.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita4 = " & ConvertiTrueFalse(PredefinitoVendita4.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita4Ivato = " & ConvertiTrueFalse(PredefinitoVendita4Ivato.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita5 = " & ConvertiTrueFalse(PredefinitoVendita5.Checked) & ", "
            g_Comando = g_Comando & "PredefinitoVendita5Ivato = " & ConvertiTrueFalse(PredefinitoVendita5Ivato.Checked) & ", "
            g_Comando = g_Comando & "DimensioneCarattereRigheDocumento = " & Val(DimensioneCarattereRigheDocumento.Text) & ", "
            g_Comando = g_Comando & "DimensioneCarattereOggettoModelloSemplificato = " & Val(DimensioneCarattereOggettoModelloSemplificato.Text) & ", "
            g_Comando = g_Comando & "DimensioneCarattereDescrizioneModelloSemplificato = " & Val(DimensioneCarattereDescrizioneModelloSemplificato.Text) & ", "
            g_Comando = g_Comando & "SezioneTotaliInMinuscolo = " & SezioneTotaliInMinuscolo.CheckState & ", "
            g_Comando = g_Comando & "PercentualeCalcoloRitenutaProposta = " & Str(ConvertiInNumero(PercentualeCalcoloRitenutaProposta.Text)) & ", "
            g_Comando = g_Comando & "ImportoMinimoLiquidazioneIva = " & Str(ConvertiInNumero(ImportoMinimoLiquidazioneIva.Text)) & ", "
            g_Comando = g_Comando & "IvaPerCassa = " & IvaPerCassa.CheckState & ", "
            g_Comando = g_Comando & "PercentualeRivalsaINPS = " & Str(ConvertiInNumero(PercentualeRivalsaINPS.Text)) & ", "
            g_Comando = g_Comando & "PercentualeContributoCassaPrevidenziale = " & Str(ConvertiInNumero(PercentualeContributoCassaPrevidenziale.Text)) & ", "
            g_Comando = g_Comando & "CodiceRigaRivalsaINPS = '" & Trim(ConvertiInStringa(CodiceRigaRivalsaINPS.Text)) & "', "
            g_Comando = g_Comando & "CodiceRigaContributoCassaPrevidenziale = '" & Trim(ConvertiInStringa(CodiceRigaContributoCassaPrevidenziale.Text)) & "', "
            g_Comando = g_Comando & "TipoCassaFatturaPA = '" & Trim(ConvertiInStringa(TipoCassaFatturaPA.Text)) & "', "
            g_Comando = g_Comando & "AbilitaMacro = " & AbilitaMacro.CheckState & ", "
            g_Comando = g_Comando & "InserisciCassaMacro = " & InserisciCassaMacro.CheckState & ", "
            g_Comando = g_Comando & "AbilitaRitenutaCassaMacro = " & AbilitaRitenutaCassaMacro.CheckState & ", "
            g_Comando = g_Comando & "InserisciINPSMacro = " & InserisciINPSMacro.CheckState & ", "
            g_Comando = g_Comando & "AbilitaRitenutaMacroINPS = " & AbilitaRitenutaMacroINPS.CheckState & ", "
            g_Comando = g_Comando & "ApplicaRitenutaATutteLeRigheMacro = " & ApplicaRitenutaATutteLeRigheMacro.CheckState & ", "
            g_Comando = g_Comando & "AggiornaAutomaticamentePrezziArticoliComposti = " & AggiornaAutomaticamentePrezziArticoliComposti.CheckState & ", "
            g_Comando = g_Comando & "PEC = '" & Trim(ConvertiInStringa(PEC.Text)) & "',"
            ' The office code is trimmed and upper-cased before it is stored, so " abc12 " becomes
            ' "ABC12".
            g_Comando = g_Comando & "CodiceUfficio = '" & UCase(Trim(ConvertiInStringa(CodiceUfficio.Text))) & "',"
            g_Comando = g_Comando & "DecimaliPrezzoIngresso = " & Val(DecimaliPrezzoIngresso.Text) & ","
            g_Comando = g_Comando & "DecimaliQtaIngresso = " & Val(DecimaliQtaIngresso.Text) & ", "
            g_Comando = g_Comando & "AbilitaGestioneEnasarco = " & AbilitaGestioneEnasarco.CheckState & ", "
            g_Comando = g_Comando & "MetodoDiCompressioneFile = '" & ConvertiInStringa(MetodoDiCompressioneFile.Text) & "', "
            g_Comando = g_Comando & "PercorsoAlternativoClientDiPosta = '" & ConvertiInStringa(Trim(PercorsoAlternativoClientDiPosta.Text)) & "', "
            g_Comando = g_Comando & "LogoFull = " & ConvertiTrueFalse(LogoFull.Checked) & ", "
            g_Comando = g_Comando & "ClausoleRiparazioni = '" & Trim(ConvertiInStringa(ClausoleRiparazioni.Text)) & "', "
            ' Boolean.GetHashCode returns 1 for True and 0 for False, so these two columns receive
            ' 1 or 0.
            g_Comando = g_Comando & "InviaMailAClienteRiparazioni = " & InviaMailAClienteRiparazioni.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "PubblicaStatoRiparazione = " & PubblicaStatoRiparazione.Checked.GetHashCode & ", "
            ' The UtenteFE column takes the text of the CodiceClienteFE box. Both FE values pass
            ' through PulisciStringaDaCaratteriSpeciali after ConvertiInStringa and are trimmed
            ' last.
            g_Comando = g_Comando & "UtenteFE = '" & Trim(PulisciStringaDaCaratteriSpeciali(ConvertiInStringa(CodiceClienteFE.Text))) & "', "
            g_Comando = g_Comando & "PasswordFE = '" & Trim(PulisciStringaDaCaratteriSpeciali(ConvertiInStringa(PasswordFE.Text))) & "', "
            g_Comando = g_Comando & "ClausoleInterventi = '" & Trim(ConvertiInStringa(ClausoleInterventi.Text)) & "', "
            ' The last assignment ends with a semicolon instead of a comma. A new column must go
            ' before it with its own trailing comma, and the text appended at execution then
            ' becomes a separate statement.
            g_Comando = g_Comando & "EmailAziendaleRicevuteInterventi = '" & Trim(ConvertiInStringa(EmailAziendaleRicevuteInterventi.Text)) & "'; "

        Else
            ' Columns and values are matched only by position. Adding a setting means adding it to
            ' the UPDATE, to this column list and to the VALUES part, at the same place in the
            ' order.
            g_Comando = "INSERT INTO TabellaConfigurazioni (RagioneSociale, Indirizzo, Cap, Comune, Provincia, PIva, CodiceFiscale, Nazione, Riga1, Riga2, Riga3, PasswordProgramma, VisualizzaIntestazioneInStampa, VisualizzaLogoInStampa, VisualizzaLogoInDocumenti, DecimaliPrezzo, DecimaliQta, ColoreLineaIntestazioneR, ColoreLineaIntestazioneG, ColoreLineaIntestazioneB, RitenutaAccontoProposta, VisualizzaLineaInStampa, DimensioneCarattereRagioneSocialeInStampa, NumeroCopieStampaDocumento, TestoPredefinitoEmail, StampantePredefinita, RagioneSocialeInCorsivo, RigheInCorsivo, DimensioneCarattereRigheInStampa, RigheGrassetto, RagioneSocialeGrassetto, FontRagioneSociale, FontRighe, ColoreRagioneSocialeR, ColoreRagioneSocialeG, ColoreRagioneSocialeB, ColoreRigheR, ColoreRigheG, ColoreRigheB, VisualizzaImmagineFinePaginaInDocumenti, DecimaliValuta, DomandaRecuperoPassword, RispostaRecuperoPassword, SuggerimentoRecuperoPassword, FormatoNumerazioneDocumenti, IT, NomeCodiceIdentificativoArticolo, ClientDiPostaPredefinito, PredefinitoAcquisto, PredefinitoAcquistoIvato, PredefinitoVendita1, PredefinitoVendita1Ivato, PredefinitoVendita2, PredefinitoVendita2Ivato, PredefinitoVendita3, PredefinitoVendita3Ivato, PredefinitoVendita4, PredefinitoVendita4Ivato, PredefinitoVendita5, PredefinitoVendita5Ivato, DimensioneCarattereRigheDocumento, DimensioneCarattereOggettoModelloSemplificato, DimensioneCarattereDescrizioneModelloSemplificato, SezioneTotaliInMinuscolo, PercentualeCalcoloRitenutaProposta, ImportoMinimoLiquidazioneIva, IvaPerCassa, PercentualeRivalsaINPS, PercentualeContributoCassaPrevidenziale, CodiceRigaRivalsaINPS, CodiceRigaContributoCassaPrevidenziale, TipoCassaFatturaPA, AbilitaMacro, InserisciCassaMacro, AbilitaRitenutaCassaMacro, InserisciINPSMacro, AbilitaRitenutaMacroINPS, ApplicaRitenutaATutteLeRigheMacro, AggiornaAutomaticamentePrezziArticoliComposti, PEC, CodiceUfficio, DecimaliPrezzoIngresso, DecimaliQtaIngresso, AbilitaGestioneEnasarco, MetodoDiCompressioneFile, PercorsoAlternativoClientDiPosta, LogoFull, ClausoleRiparazioni, InviaMailAClienteRiparazioni, PubblicaStatoRiparazione, UtenteFE, PasswordFE, ClausoleInterventi, EmailAziendaleRicevuteInterventi)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(RagioneSociale.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(Indirizzo.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(Cap.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(Comune.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(Provincia.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(PIva.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceFiscale.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(Nazione.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(Riga1.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(Riga2.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(Riga3.Text) & "',"
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(PasswordProgramma.Text)) & "', "
            g_Comando = g_Comando & "" & VisualizzaIntestazioneInStampa.CheckState & ","
            g_Comando = g_Comando & "" & VisualizzaLogoInStampa.CheckState & ","
            g_Comando = g_Comando & "" & VisualizzaLogoInDocumenti.CheckState & ","
            g_Comando = g_Comando & "" & Val(DecimaliPrezzo.Text) & ","
            g_Comando = g_Comando & "" & Val(DecimaliQta.Text) & ","
            g_Comando = g_Comando & "" & Val(ColoreLinea.BackColor.R) & ","
            g_Comando = g_Comando & "" & Val(ColoreLinea.BackColor.G) & ","
            g_Comando = g_Comando & "" & Val(ColoreLinea.BackColor.B) & ","
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(RitenutaAccontoProposta.Text)) & ","
            g_Comando = g_Comando & "" & VisualizzaLineaInStampa.CheckState & ", "
            g_Comando = g_Comando & "" & Val(DimensioneCarattereRagioneSocialeInStampa.Text) & ", "
            g_Comando = g_Comando & "" & Val(NumeroCopieStampaDocumento.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TestoPredefinitoEmail.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StampantePredefinita.Text) & "', "
            g_Comando = g_Comando & "" & RagioneSocialeInCorsivo.CheckState & ", "
            g_Comando = g_Comando & "" & RigheInCorsivo.CheckState & ", "
            g_Comando = g_Comando & "" & Val(DimensioneCarattereRigheInStampa.Text) & ", "
            g_Comando = g_Comando & "" & RigheGrassetto.CheckState & ", "
            g_Comando = g_Comando & "" & RagioneSocialeGrassetto.CheckState & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(FontRagioneSociale.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(FontRighe.Text) & "', "
            g_Comando = g_Comando & "" & Val(ColoreRagioneSociale.BackColor.R) & ","
            g_Comando = g_Comando & "" & Val(ColoreRagioneSociale.BackColor.G) & ","
            g_Comando = g_Comando & "" & Val(ColoreRagioneSociale.BackColor.B) & ", "
            g_Comando = g_Comando & "" & Val(ColoreRighe.BackColor.R) & ","
            g_Comando = g_Comando & "" & Val(ColoreRighe.BackColor.G) & ","
            g_Comando = g_Comando & "" & Val(ColoreRighe.BackColor.B) & ", "
            g_Comando = g_Comando & "" & VisualizzaImmagineFinePaginaInDocumenti.CheckState & ", "
            g_Comando = g_Comando & "" & Val(DecimaliValuta.Text) & ", "
            ' Unlike the UPDATE branch, these three recovery values are stored without Trim, so a
            ' row created here keeps any surrounding spaces until a later save updates it.
            g_Comando = g_Comando & "'" & ConvertiInStringa(DomandaRecuperoPassword.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RispostaRecuperoPassword.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(SuggerimentoRecuperoPassword.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(FormatoNumerazioneDocumenti.Text) & "', "
            g_Comando = g_Comando & "" & IT.CheckState & ", "
            ' The column list has one slot for NomeCodiceIdentificativoArticolo. The position of
            ' every following value therefore depends on exactly one of these three options being
            ' checked.
            If NomeCodiceIdentificativoArticoloSeriale.Checked = True Then
                g_Comando = g_Comando & "'Seriale', "
            End If
            If NomeCodiceIdentificativoArticoloMatricola.Checked = True Then
                g_Comando = g_Comando & "'Matricola', "
            End If
            If NomeCodiceIdentificativoArticoloIMEI.Checked = True Then
                g_Comando = g_Comando & "'IMEI', "
            End If
            g_Comando = g_Comando & "'" & ConvertiInStringa(ClientDiPostaPredefinito.Text) & "', "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoAcquisto.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoAcquistoIvato.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita1.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita1Ivato.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita2.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita2Ivato.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita3.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita3Ivato.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita4.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita4Ivato.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita5.Checked) & ", "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(PredefinitoVendita5Ivato.Checked) & ", "
            g_Comando = g_Comando & "" & Val(DimensioneCarattereRigheDocumento.Text) & ", "
            g_Comando = g_Comando & "" & Val(DimensioneCarattereOggettoModelloSemplificato.Text) & ", "
            g_Comando = g_Comando & "" & Val(DimensioneCarattereDescrizioneModelloSemplificato.Text) & ", "
            g_Comando = g_Comando & "" & SezioneTotaliInMinuscolo.CheckState & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeCalcoloRitenutaProposta.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(ImportoMinimoLiquidazioneIva.Text)) & ", "
            g_Comando = g_Comando & "" & IvaPerCassa.CheckState & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeRivalsaINPS.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(PercentualeContributoCassaPrevidenziale.Text)) & ", "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(CodiceRigaRivalsaINPS.Text)) & "', "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(CodiceRigaContributoCassaPrevidenziale.Text)) & "', "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(TipoCassaFatturaPA.Text)) & "', "
            g_Comando = g_Comando & "" & AbilitaMacro.CheckState & ", "
            g_Comando = g_Comando & "" & InserisciCassaMacro.CheckState & ", "
            g_Comando = g_Comando & "" & AbilitaRitenutaCassaMacro.CheckState & ", "
            g_Comando = g_Comando & "" & InserisciINPSMacro.CheckState & ", "
            g_Comando = g_Comando & "" & AbilitaRitenutaMacroINPS.CheckState & ", "
            g_Comando = g_Comando & "" & ApplicaRitenutaATutteLeRigheMacro.CheckState & ", "
            g_Comando = g_Comando & "" & AggiornaAutomaticamentePrezziArticoliComposti.CheckState & ", "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(PEC.Text)) & "',"
            g_Comando = g_Comando & "'" & UCase(Trim(ConvertiInStringa(CodiceUfficio.Text))) & "',"
            g_Comando = g_Comando & "" & Val(DecimaliPrezzoIngresso.Text) & ","
            g_Comando = g_Comando & "" & Val(DecimaliQtaIngresso.Text) & ", "
            g_Comando = g_Comando & "" & AbilitaGestioneEnasarco.CheckState & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(MetodoDiCompressioneFile.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(PercorsoAlternativoClientDiPosta.Text)) & "', "
            g_Comando = g_Comando & "" & ConvertiTrueFalse(LogoFull.Checked) & ", "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(ClausoleRiparazioni.Text)) & "', "
            g_Comando = g_Comando & "" & InviaMailAClienteRiparazioni.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & PubblicaStatoRiparazione.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "'" & Trim(PulisciStringaDaCaratteriSpeciali(ConvertiInStringa(CodiceClienteFE.Text))) & "', "
            g_Comando = g_Comando & "'" & Trim(PulisciStringaDaCaratteriSpeciali(ConvertiInStringa(PasswordFE.Text))) & "', "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(ClausoleInterventi.Text)) & "', "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(EmailAziendaleRicevuteInterventi.Text)) & "' "
            ' The closing parenthesis and the semicolon end the INSERT, so the text appended at
            ' execution runs as a following statement in the same command.
            g_Comando = g_Comando & ");"

        End If
        ' The reader has to be closed before ExecuteNonQuery, because the MySQL connector allows
        ' only one open reader per connection and refuses other commands while one is open.
        RoUser.Close()


        ' The text from StringaScriviValoreAggiornamentoDB is added only to CommandText, not to
        ' g_Comando. Both statements are sent together in one call.
        Comando.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Printer and mail client are also saved under keys that start with the computer name, for
        ' example "UFFICIO-StampantePredefinita". Each machine keeps its own values, and the raw
        ' Text is saved without ConvertiInStringa.
        ScriviVarString(My.Computer.Name & "-" & "StampantePredefinita", StampantePredefinita.Text)
        ScriviVarString(My.Computer.Name & "-" & "ClientDiPostaPredefinito", ClientDiPostaPredefinito.Text)

        ' A log entry with the current user, the machine and the time is written unless
        ' g_DisabilitaLogOperazioni is set.
        If Not g_DisabilitaLogOperazioni Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Configurazioni generali modificate", False)
        End If

        'setto l'esistenza del logo
        If LogoAzienda.Image IsNot Nothing Or LogoAziendaFull.Image IsNot Nothing Then
            g_EsistenzaLogoAzienda = True

            ' g_LogoFullAzienda is updated only when at least one logo exists. Otherwise it keeps
            ' its earlier value, while g_EsistenzaLogoAzienda becomes False.
            g_LogoFullAzienda = LogoFull.Checked
        Else
            g_EsistenzaLogoAzienda = False
        End If

        'setto l'esistenza dell'immagine di fine pagina documenti
        If ImmagineFinePaginaDocumenti.Image IsNot Nothing Then
            g_EsistenzaImmagineFinePaginaDocumenti = True
        Else
            g_EsistenzaImmagineFinePaginaDocumenti = False
        End If

        'setto l'esistenza dell'immagine di fine pagina documenti A5
        If ImmagineFinePaginaDocumentiA5.Image IsNot Nothing Then
            g_EsistenzaImmagineFinePaginaDocumentiA5 = True
        Else
            g_EsistenzaImmagineFinePaginaDocumentiA5 = False
        End If

        ' The test uses the three flags just computed from the picture boxes, so the worker is
        ' restarted only when at least one logo or page-end image is present.
        If g_EsistenzaLogoAzienda Or g_EsistenzaImmagineFinePaginaDocumenti Or g_EsistenzaImmagineFinePaginaDocumentiA5 Then
            ' CancelAsync only requests that a running job stop. RunWorkerAsync then starts the
            ' worker again for the newly saved configuration.
            F_PrimoAvvio.BackgroundWorkerCaricaDati.CancelAsync()
            F_PrimoAvvio.BackgroundWorkerCaricaDati.RunWorkerAsync()
        End If

        ' The flag is stored as 1 or 0 through GetHashCode in the local variable store, not in
        ' TabellaConfigurazioni. g_GestioneImpegnato is set in memory at the same time, so it
        ' applies without reloading.
        ScriviVarInteger("F_Configurazioni_AbilitaGestioneImpegnato", AbilitaGestioneImpegnato.Checked.GetHashCode)
        g_GestioneImpegnato = AbilitaGestioneImpegnato.Checked

        'forzo il reinizializzamento degli impostamenti della stampante
        F_PrimoAvvio.CaricaParametriInActivated = True

        ' These form fields are set only after every write above has finished, so they describe a
        ' completed save.
        RegistrazioneCompletata = True
        Modificato = False
        Me.Cursor = Cursors.Default

        ' The dialog opens modally as the last step, after the default cursor is back.
        F_MsgBox.ShowDialog()

    End Sub

End Class
