' Edits the single row of TabellaDatiAziendaliFE with Indice = 1, which holds the cedente's
' identity, address and registration data, its fiscal representative and the payment causal codes.
' On load, PulisciCampi first fills the fields with defaults from the configuration globals.
' CaricaDatiAziendaliFE then overwrites them from that row or, when the table has none, from
' values read by key through LeggiVarString and LeggiVarInteger. Salva_Click deletes every other
' row, then updates or inserts row 1 from the fields over the shared ConnessioneDB connection.
' Edits are tracked in Modificato by the change handlers, which Chiudi_Click checks through
' VerificaModificato before closing.
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports System.Net.Mail

Public Class F_DatiAziendaliFE

    ''' <summary>
    ''' Dirty flag: the handlers at the end of the file set it True, and it goes back to False at
    ''' the end of Load and after a completed save. Chiudi_Click offers to save only while it is
    ''' True.
    ''' </summary>
    Dim Modificato As Boolean
    ''' <summary>
    ''' Salva_Click sets this True only after its final write runs without error, and
    ''' VerificaModificato returns it. Nothing in this form sets it back to False.
    ''' </summary>
    Dim RegistrazioneCompletata As Boolean
    ''' <summary>
    ''' VerificaModificato raises this only for the length of its Salva_Click call and lowers it
    ''' right after; PulisciCampi also clears it.
    ''' </summary>
    Dim NoMSGConfermaOperazione As Boolean

    ''' <summary>
    ''' Returns True when the form may close: either the user chose No and the edits are dropped, or
    ''' the user chose Yes and the save reached the point where RegistrazioneCompletata is set.
    ''' </summary>
    Public Function VerificaModificato() As Boolean

        Select Case MsgBox("Salvare le modifiche apportate?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
            Case MsgBoxResult.Yes
                NoMSGConfermaOperazione = True
                ' Salva_Click reads neither of its arguments, so any values can be passed. It runs
                ' the full save, including the F_MsgBox dialog at its end.
                Call Salva_Click("", AcceptButton)
                NoMSGConfermaOperazione = False
                If RegistrazioneCompletata Then
                    VerificaModificato = True
                Else
                    VerificaModificato = False
                End If
            Case MsgBoxResult.No
                VerificaModificato = True
            ' Nothing is assigned here, so the function returns the Boolean default False, and
            ' Chiudi_Click reads that as "keep the form open".
            Case MsgBoxResult.Cancel

        End Select
        Exit Function

    End Function

    ' As in F_EsportazioneInvioXML: the window is fixed at its size, Windows scales MinimumSize/MaximumSize
    ' with the form's font scaling (AutoScaleMode), Mono does not and cut off the edge of the window.
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        ' The base call applies the scaling first, so the Size locked on the next line is the size
        ' after scaling.
        MyBase.ScaleControl(factor, specified)
        MinimumSize = Size : MaximumSize = Size
    End Sub

    ''' <summary>
    ''' The order matters: required-field colours are painted, then PulisciCampi sets defaults, then
    ''' CaricaDatiAziendaliFE overwrites them with stored values, and only after that is Modificato
    ''' cleared.
    ''' </summary>
    Private Sub F_DatiAziendaliFE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The shared icon is applied only when the global flag says one has been set; otherwise
        ' the form keeps its own icon.
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If
        Text = "BelneNix    -    Dati Aziendali FE"

        ' colori campi obbligatori
        IDPaeseCedente.BackColor = g_ColoreCampiObbligatori
        ' IDCodiceCedente must get its colour before PulisciCampi and CaricaDatiAziendaliFE run,
        ' because the PersonaGiuridica/PersonaFisica handlers copy IDCodiceCedente.BackColor onto
        ' whichever name fields they make required.
        IDCodiceCedente.BackColor = g_ColoreCampiObbligatori
        DenominazioneCedente.BackColor = g_ColoreCampiObbligatori
        IndirizzoCedente.BackColor = g_ColoreCampiObbligatori
        CapCedente.BackColor = g_ColoreCampiObbligatori
        ComuneCedente.BackColor = g_ColoreCampiObbligatori
        NazioneCedente.BackColor = g_ColoreCampiObbligatori

        ' svuota campi 
        Call PulisciCampi()

        Call CaricaDatiAziendaliFE()

        ' Filling the fields above fires the TextChanged and SelectedIndexChanged handlers, and
        ' each of them sets Modificato. Clearing the flag last makes a freshly loaded form count
        ' as unchanged.
        Modificato = False

    End Sub

    ''' <summary>
    ''' Resets every field to its starting value. The cedente's VAT code, name, address, CAP and
    ''' comune come from the configuration globals, both country codes default to IT, the regime
    ''' defaults to RF01, and the other text and check fields are emptied. Telefono and Email are
    ''' not touched here.
    ''' </summary>
    Public Sub PulisciCampi()

        ' Setting these two fires the CheckedChanged handlers, which enable Denominazione and
        ' disable Nome/Cognome for the legal-entity case.
        PersonaGiuridica.Checked = True
        PersonaFisica.Checked = False
        IDPaeseCedente.Text = "IT"
        IDCodiceCedente.Text = g_PartitaIvaInseritaInConfigurazioni
        DenominazioneCedente.Text = g_RagioneSocialeInseritaInConfigurazioni
        NomeCedente.Text = ""
        CognomeCedente.Text = ""
        RegimeFiscaleCedente.Text = "RF01 - Ordinario"
        RiferimentoAmministrazione.Text = ""
        IndirizzoCedente.Text = g_IndirizzoInseritoInConfigurazioni
        CapCedente.Text = g_CapInseritoInConfigurazioni
        ComuneCedente.Text = g_ComuneInseritoInConfigurazioni
        NazioneCedente.Text = "IT"

        IndirizzoStabileOrganizzazione.Text = ""
        CapStabileOrganizzazione.Text = ""
        ComuneStabileOrganizzazione.Text = ""
        NazioneStabileOrganizzazione.Text = ""

        Ufficio.Text = ""
        NumeroREA.Text = ""
        CapitaleSociale.Text = ""
        SocioUnico.Checked = False
        InLiquidazione.Checked = False

        PersonaGiuridicaRappresentanteFiscale.Checked = True
        PersonaFisicaRappresentanteFiscale.Checked = False
        IDPaeseRappresentanteFiscale.Text = ""
        IDCodiceRappresentanteFiscale.Text = ""
        DenominazioneRappresentanteFiscale.Text = ""
        NomeRappresentanteFiscale.Text = ""
        CognomeRappresentanteFiscale.Text = ""

        Art73.Checked = False
        CodiceCausalePagamentoRitenuta.Text = ""
        CodiceCausalePagamentoEnasarco.Text = ""
        NoMSGConfermaOperazione = False ' attiva i messaggi di conferma 

        Exit Sub

    End Sub


    ''' <summary>
    ''' Loads row Indice = 1 into the fields, falling back to values read by key and to the
    ''' configuration globals when no such row exists. It opens its own reader on the shared
    ''' connection and closes it at the end, so no other reader may be open on that connection when
    ''' it is called.
    ''' </summary>
    Public Sub CaricaDatiAziendaliFE()

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim Lettore As MySqlDataReader

        g_Comando = "Select * FROM TabellaDatiAziendaliFE Where Indice = 1 "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows Then
            Lettore.Read()
            ' Only the first returned row is read. The result of Converti10 is assigned straight
            ' to Checked.
            PersonaGiuridica.Checked = Converti10(Lettore.Item("PersonaGiuridica"))
            PersonaFisica.Checked = Converti10(Lettore.Item("PersonaFisica"))
            ' IDPaeseCedente, NazioneCedente and IDCodiceCedente ignore their stored columns: both
            ' countries are always IT and the code always comes from the configured VAT number.
            ' Values saved in these three columns therefore do not come back on reload.
            IDPaeseCedente.Text = "IT"
            IDCodiceCedente.Text = g_PartitaIvaInseritaInConfigurazioni
            ' These assignments have no DBNull check, so each of these columns must hold a value,
            ' even an empty string, or the conversion to String raises an error. Only Telefono and
            ' Email below are checked for NULL.
            DenominazioneCedente.Text = Lettore.Item("DenominazioneCedente")
            NomeCedente.Text = Lettore.Item("NomeCedente")
            CognomeCedente.Text = Lettore.Item("CognomeCedente")
            ' The stored regime is matched on its first four characters: a stored "RF01 -
            ' Ordinario" selects the item that begins with "RF01".
            RegimeFiscaleCedente.SelectedIndex = TrovaPosizioneRegimeFiscaleInCombo(Lettore.Item("RegimeFiscaleCedente"))
            If RegimeFiscaleCedente.Text = "" Then RegimeFiscaleCedente.Text = "RF01 - Ordinario"
            RiferimentoAmministrazione.Text = Lettore.Item("RiferimentoAmministrazione")
            IndirizzoCedente.Text = Lettore.Item("IndirizzoCedente")
            CapCedente.Text = Lettore.Item("CapCedente")
            ComuneCedente.Text = Lettore.Item("ComuneCedente")
            NazioneCedente.Text = "IT"

            IndirizzoStabileOrganizzazione.Text = Lettore.Item("IndirizzoStabileOrganizzazione")
            CapStabileOrganizzazione.Text = Lettore.Item("CapStabileOrganizzazione")
            ComuneStabileOrganizzazione.Text = Lettore.Item("ComuneStabileOrganizzazione")
            ' UCase shows the country code in capitals whatever case was saved, so "it" comes back
            ' as "IT".
            NazioneStabileOrganizzazione.Text = UCase(Lettore.Item("NazioneStabileOrganizzazione"))

            Ufficio.Text = Lettore.Item("Ufficio")
            NumeroREA.Text = Lettore.Item("NumeroREA")
            CapitaleSociale.Text = Lettore.Item("CapitaleSociale")
            SocioUnico.Checked = Converti10(Lettore.Item("SocioUnico"))
            InLiquidazione.Checked = Converti10(Lettore.Item("InLiquidazione"))

            PersonaGiuridicaRappresentanteFiscale.Checked = Converti10(Lettore.Item("PersonaGiuridicaRappresentanteFiscale"))
            PersonaFisicaRappresentanteFiscale.Checked = Converti10(Lettore.Item("PersonaFisicaRappresentanteFiscale"))
            ' At least one representative option always ends up checked: when both stored flags
            ' are off, the legal-entity option is forced on.
            If PersonaGiuridicaRappresentanteFiscale.Checked = False And PersonaFisicaRappresentanteFiscale.Checked = False Then PersonaGiuridicaRappresentanteFiscale.Checked = True

            IDPaeseRappresentanteFiscale.Text = Lettore.Item("IDPaeseRappresentanteFiscale")
            IDCodiceRappresentanteFiscale.Text = Lettore.Item("IDCodiceRappresentanteFiscale")
            DenominazioneRappresentanteFiscale.Text = Lettore.Item("DenominazioneRappresentanteFiscale")
            NomeRappresentanteFiscale.Text = Lettore.Item("NomeRappresentanteFiscale")
            CognomeRappresentanteFiscale.Text = Lettore.Item("CognomeRappresentanteFiscale")

            Art73.Checked = Converti10(Lettore.Item("Art73"))

            CodiceCausalePagamentoRitenuta.Text = Lettore.Item("CodiceCausalePagamentoRitenuta")
            CodiceCausalePagamentoEnasarco.Text = Lettore.Item("CodiceCausalePagamentoEnasarco")

            ' Telefono and Email may be NULL in the table, and NULL shows as an empty field.
            If Not IsDBNull(Lettore.Item("Telefono")) Then Telefono.Text = Lettore.Item("Telefono") Else Telefono.Text = ""
            If Not IsDBNull(Lettore.Item("Email")) Then Email.Text = Lettore.Item("Email") Else Email.Text = ""

        Else

            ' Fallback flags are read as text. Val takes the leading number, so "1" gives 1 and an
            ' empty string gives 0, before CInt and Converti10 are applied.
            PersonaGiuridica.Checked = Converti10(CInt(Val(LeggiVarString("F_EsportazioneXML_PersonaGiuridica"))))
            PersonaFisica.Checked = Converti10(CInt(Val(LeggiVarString("F_EsportazioneXML_PersonaFisica"))))
            ' Same rule as for the representative: if neither option came back checked, the
            ' legal-entity option is forced on.
            If PersonaGiuridica.Checked = False And PersonaFisica.Checked = False Then PersonaGiuridica.Checked = True
            IDPaeseCedente.Text = "IT"
            IDCodiceCedente.Text = g_PartitaIvaInseritaInConfigurazioni
            ' In this branch the denomination, address, CAP and comune come from the configuration
            ' globals rather than from stored keys.
            DenominazioneCedente.Text = g_RagioneSocialeInseritaInConfigurazioni
            NomeCedente.Text = LeggiVarString("F_EsportazioneXML_NomeCedente")
            CognomeCedente.Text = LeggiVarString("F_EsportazioneXML_CognomeCedente")
            ' Uses the same four-character match as the table branch, applied to the text read by
            ' key.
            RegimeFiscaleCedente.SelectedIndex = TrovaPosizioneRegimeFiscaleInCombo(LeggiVarString("F_EsportazioneXML_RegimeFiscaleCedente"))
            If RegimeFiscaleCedente.Text = "" Then RegimeFiscaleCedente.Text = "RF01 - Ordinario"
            RiferimentoAmministrazione.Text = LeggiVarString("F_EsportazioneXML_RiferimentoAmministrazione")
            IndirizzoCedente.Text = g_IndirizzoInseritoInConfigurazioni
            CapCedente.Text = g_CapInseritoInConfigurazioni
            ComuneCedente.Text = g_ComuneInseritoInConfigurazioni
            NazioneCedente.Text = "IT"

            IndirizzoStabileOrganizzazione.Text = LeggiVarString("F_EsportazioneXML_IndirizzoStabileOrganizzazione")
            CapStabileOrganizzazione.Text = LeggiVarString("F_EsportazioneXML_CapStabileOrganizzazione")
            ComuneStabileOrganizzazione.Text = LeggiVarString("F_EsportazioneXML_ComuneStabileOrganizzazione")
            NazioneStabileOrganizzazione.Text = UCase(LeggiVarString("F_EsportazioneXML_NazioneStabileOrganizzazione"))

            Ufficio.Text = LeggiVarString("F_EsportazioneXML_Ufficio")
            NumeroREA.Text = LeggiVarString("F_EsportazioneXML_NumeroREA")
            CapitaleSociale.Text = LeggiVarString("F_EsportazioneXML_CapitaleSociale")
            SocioUnico.Checked = Converti10(CInt(Val(LeggiVarString("F_EsportazioneXML_SocioUnico"))))
            InLiquidazione.Checked = Converti10(CInt(Val(LeggiVarString("F_EsportazioneXML_InLiquidazione"))))

            PersonaGiuridicaRappresentanteFiscale.Checked = Converti10(CInt(Val(LeggiVarString("F_EsportazioneXML_PersonaGiuridicaRappresentanteFiscale"))))
            PersonaFisicaRappresentanteFiscale.Checked = Converti10(CInt(Val(LeggiVarString("F_EsportazioneXML_PersonaFisicaRappresentanteFiscale"))))
            If PersonaGiuridicaRappresentanteFiscale.Checked = False And PersonaFisicaRappresentanteFiscale.Checked = False Then PersonaGiuridicaRappresentanteFiscale.Checked = True

            IDPaeseRappresentanteFiscale.Text = LeggiVarString("F_EsportazioneXML_IDPaeseRappresentanteFiscale")
            IDCodiceRappresentanteFiscale.Text = LeggiVarString("F_EsportazioneXML_IDCodiceRappresentanteFiscale")
            DenominazioneRappresentanteFiscale.Text = LeggiVarString("F_EsportazioneXML_DenominazioneRappresentanteFiscale")
            NomeRappresentanteFiscale.Text = LeggiVarString("F_EsportazioneXML_NomeRappresentanteFiscale")
            CognomeRappresentanteFiscale.Text = LeggiVarString("F_EsportazioneXML_CognomeRappresentanteFiscale")

            ' Art73 is read with LeggiVarInteger, while the other flags in this branch are read as
            ' text through Val.
            Art73.Checked = Converti10(LeggiVarInteger("F_EsportazioneXML_Art73"))

            CodiceCausalePagamentoRitenuta.Text = LeggiVarString("F_EsportazioneXML_CodiceCausalePagamentoRitenuta")
            CodiceCausalePagamentoEnasarco.Text = LeggiVarString("F_EsportazioneXML_CodiceCausalePagamentoEnasarco")

        End If
        ' The reader must be closed before any other command runs on this connection, because a
        ' MySqlConnection allows one open reader at a time.
        Lettore.Close()

        Exit Sub

    End Sub

    ''' <summary>
    ''' Returns the index of the first combo item whose first four characters equal those of
    ''' TestoTMP; for example "RF01 - Ordinario" matches an item starting with "RF01". With no match
    ''' the result is never assigned, so the Integer default 0 comes back and the caller selects the
    ''' first item.
    ''' </summary>
    Public Function TrovaPosizioneRegimeFiscaleInCombo(ByVal TestoTMP As String) As Integer

        Dim i As Integer
        ' Runtime errors raised while comparing items are suppressed, and execution goes on with
        ' the next statement.
        On Error Resume Next
        For i = 0 To RegimeFiscaleCedente.Items.Count - 1
            If Mid(RegimeFiscaleCedente.Items(i), 1, 4) = Mid(TestoTMP, 1, 4) Then
                TrovaPosizioneRegimeFiscaleInCombo = i
                Exit Function
            End If
        Next
        On Error GoTo 0
    End Function

    ''' <summary>
    ''' For a legal-entity representative only Denominazione can be edited; otherwise only Nome and
    ''' Cognome can.
    ''' </summary>
    Private Sub PersonaGiuridicaRappresentanteFiscale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersonaGiuridicaRappresentanteFiscale.CheckedChanged

        If PersonaGiuridicaRappresentanteFiscale.Checked = True Then
            NomeRappresentanteFiscale.Enabled = False
            CognomeRappresentanteFiscale.Enabled = False
            DenominazioneRappresentanteFiscale.Enabled = True
        Else
            NomeRappresentanteFiscale.Enabled = True
            CognomeRappresentanteFiscale.Enabled = True
            DenominazioneRappresentanteFiscale.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Tests the legal-entity control rather than its own, so both handlers produce the same state
    ''' whichever of the pair fires. If neither control is checked, the fields are set up for a
    ''' natural person.
    ''' </summary>
    Private Sub PersonaFisicaRappresentanteFiscale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersonaFisicaRappresentanteFiscale.CheckedChanged

        If PersonaGiuridicaRappresentanteFiscale.Checked = True Then
            NomeRappresentanteFiscale.Enabled = False
            CognomeRappresentanteFiscale.Enabled = False
            DenominazioneRappresentanteFiscale.Enabled = True
        Else
            NomeRappresentanteFiscale.Enabled = True
            CognomeRappresentanteFiscale.Enabled = True
            DenominazioneRappresentanteFiscale.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Besides switching which fields are enabled, the fields that apply take IDCodiceCedente's
    ''' colour, which Load sets to the required-field colour, and the disabled ones turn white.
    ''' </summary>
    Private Sub PersonaGiuridica_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersonaGiuridica.CheckedChanged

        If PersonaGiuridica.Checked = True Then
            NomeCedente.Enabled = False
            CognomeCedente.Enabled = False
            DenominazioneCedente.Enabled = True

            NomeCedente.BackColor = Color.White
            CognomeCedente.BackColor = Color.White
            DenominazioneCedente.BackColor = IDCodiceCedente.BackColor
        Else
            NomeCedente.Enabled = True
            CognomeCedente.Enabled = True
            DenominazioneCedente.Enabled = False

            NomeCedente.BackColor = IDCodiceCedente.BackColor
            CognomeCedente.BackColor = IDCodiceCedente.BackColor
            DenominazioneCedente.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Same logic as PersonaGiuridica_CheckedChanged and keyed on PersonaGiuridica, so the outcome
    ''' is the same whichever control raised the event.
    ''' </summary>
    Private Sub PersonaFisica_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersonaFisica.CheckedChanged

        If PersonaGiuridica.Checked = True Then
            NomeCedente.Enabled = False
            CognomeCedente.Enabled = False
            DenominazioneCedente.Enabled = True

            NomeCedente.BackColor = Color.White
            CognomeCedente.BackColor = Color.White
            DenominazioneCedente.BackColor = IDCodiceCedente.BackColor
        Else
            NomeCedente.Enabled = True
            CognomeCedente.Enabled = True
            DenominazioneCedente.Enabled = False

            NomeCedente.BackColor = IDCodiceCedente.BackColor
            CognomeCedente.BackColor = IDCodiceCedente.BackColor
            DenominazioneCedente.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Shows a fixed explanatory message only; it reads and changes no field.
    ''' </summary>
    Private Sub InfoStabile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoStabile.Click

        MsgBox("I campi indicati devono essere obbligatoriamente valorizzati nei soli casi in cui il cedente / prestatore è un soggetto non residente ed effettua la transazione oggetto del documento tramite l'organizzazione residente sul territorio nazionale. Si riferiscono alla stabile organizzazione in Italia.", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Writes the field values into row Indice = 1. Text fields are bound as named parameters,
    ''' while check states are written into the SQL text as 1 or 0. A database error leaves the
    ''' method before RegistrazioneCompletata and Modificato are set.
    ''' </summary>
    Private Sub Salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salva.Click

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim Lettore As MySqlDataReader

        Cursor = Cursors.WaitCursor

        ' Deleting every row except Indice = 1 keeps only the rows that CaricaDatiAziendaliFE
        ' reads. It also lets the UPDATE below run without a WHERE clause.
        g_Comando = "DELETE from TabellaDatiAziendaliFE where indice <> 1"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        g_Comando = "Select Indice from TabellaDatiAziendaliFE where indice = 1 "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows Then

            ' There is no WHERE clause: after the DELETE above only rows with Indice = 1 remain,
            ' so those are the rows updated.
            g_Comando = "UPDATE TabellaDatiAziendaliFE SET "
            ' Boolean.GetHashCode gives 1 for True and 0 for False, so a checked control becomes,
            ' for example, "PersonaGiuridica = 1, " in the SQL text.
            g_Comando = g_Comando & "PersonaGiuridica = " & PersonaGiuridica.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "PersonaFisica = " & PersonaFisica.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "IDPaeseCedente = @IDPaeseCedente, "
            g_Comando = g_Comando & "IDCodiceCedente = @IDCodiceCedente, "
            g_Comando = g_Comando & "DenominazioneCedente = @DenominazioneCedente, "
            g_Comando = g_Comando & "NomeCedente = @NomeCedente, "
            g_Comando = g_Comando & "CognomeCedente = @CognomeCedente, "
            g_Comando = g_Comando & "RegimeFiscaleCedente = @RegimeFiscaleCedente, "
            g_Comando = g_Comando & "RiferimentoAmministrazione = @RiferimentoAmministrazione, "
            g_Comando = g_Comando & "IndirizzoCedente = @IndirizzoCedente, "
            g_Comando = g_Comando & "CapCedente = @CapCedente, "
            g_Comando = g_Comando & "ComuneCedente = @ComuneCedente, "
            g_Comando = g_Comando & "NazioneCedente = @NazioneCedente, "

            g_Comando = g_Comando & "IndirizzoStabileOrganizzazione = @IndirizzoStabileOrganizzazione, "
            g_Comando = g_Comando & "CapStabileOrganizzazione = @CapStabileOrganizzazione, "
            g_Comando = g_Comando & "ComuneStabileOrganizzazione = @ComuneStabileOrganizzazione, "
            g_Comando = g_Comando & "NazioneStabileOrganizzazione = @NazioneStabileOrganizzazione, "

            g_Comando = g_Comando & "Ufficio = @Ufficio, "
            g_Comando = g_Comando & "NumeroREA = @NumeroREA, "
            g_Comando = g_Comando & "CapitaleSociale = @CapitaleSociale, "
            g_Comando = g_Comando & "SocioUnico = " & SocioUnico.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "InLiquidazione = " & InLiquidazione.Checked.GetHashCode & ", "

            g_Comando = g_Comando & "PersonaGiuridicaRappresentanteFiscale = " & PersonaGiuridicaRappresentanteFiscale.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "PersonaFisicaRappresentanteFiscale = " & PersonaFisicaRappresentanteFiscale.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "IDPaeseRappresentanteFiscale = @IDPaeseRappresentanteFiscale, "
            g_Comando = g_Comando & "IDCodiceRappresentanteFiscale = @IDCodiceRappresentanteFiscale, "
            g_Comando = g_Comando & "DenominazioneRappresentanteFiscale = @DenominazioneRappresentanteFiscale, "
            g_Comando = g_Comando & "NomeRappresentanteFiscale = @NomeRappresentanteFiscale, "
            g_Comando = g_Comando & "CognomeRappresentanteFiscale = @CognomeRappresentanteFiscale, "

            g_Comando = g_Comando & "Art73 = " & Art73.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "CodiceCausalePagamentoRitenuta = @CodiceCausalePagamentoRitenuta, "
            g_Comando = g_Comando & "CodiceCausalePagamentoEnasarco = @CodiceCausalePagamentoEnasarco, "

            g_Comando = g_Comando & "Telefono = @Telefono, "
            g_Comando = g_Comando & "Email = @Email "

        Else

            ' Indice is not in the column list, so its value on insert comes from the table
            ' definition. The columns here must stay in the same order as the values appended
            ' below.
            g_Comando = "INSERT INTO TabellaDatiAziendaliFE (PersonaGiuridica, PersonaFisica, IDPaeseCedente, IDCodiceCedente, DenominazioneCedente, NomeCedente, CognomeCedente, RegimeFiscaleCedente, RiferimentoAmministrazione, IndirizzoCedente, CapCedente, ComuneCedente, NazioneCedente, IndirizzoStabileOrganizzazione, CapStabileOrganizzazione, ComuneStabileOrganizzazione, NazioneStabileOrganizzazione, Ufficio, NumeroREA, CapitaleSociale, SocioUnico, InLiquidazione, PersonaGiuridicaRappresentanteFiscale, PersonaFisicaRappresentanteFiscale, IDPaeseRappresentanteFiscale, IDCodiceRappresentanteFiscale, DenominazioneRappresentanteFiscale, NomeRappresentanteFiscale, CognomeRappresentanteFiscale, Art73, CodiceCausalePagamentoRitenuta, CodiceCausalePagamentoEnasarco, Telefono, Email)"
            g_Comando = g_Comando & "VALUES ("

            ' Flags are written as literal 1 or 0, as in the UPDATE, while every other value is an
            ' @ placeholder bound further down.
            g_Comando = g_Comando & "" & PersonaGiuridica.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & PersonaFisica.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "@IDPaeseCedente, "
            g_Comando = g_Comando & "@IDCodiceCedente, "
            g_Comando = g_Comando & "@DenominazioneCedente, "
            g_Comando = g_Comando & "@NomeCedente, "
            g_Comando = g_Comando & "@CognomeCedente, "
            g_Comando = g_Comando & "@RegimeFiscaleCedente, "
            g_Comando = g_Comando & "@RiferimentoAmministrazione, "
            g_Comando = g_Comando & "@IndirizzoCedente, "
            g_Comando = g_Comando & "@CapCedente, "
            g_Comando = g_Comando & "@ComuneCedente, "
            g_Comando = g_Comando & "@NazioneCedente, "

            g_Comando = g_Comando & "@IndirizzoStabileOrganizzazione, "
            g_Comando = g_Comando & "@CapStabileOrganizzazione, "
            g_Comando = g_Comando & "@ComuneStabileOrganizzazione, "
            g_Comando = g_Comando & "@NazioneStabileOrganizzazione, "

            g_Comando = g_Comando & "@Ufficio, "
            g_Comando = g_Comando & "@NumeroREA, "
            g_Comando = g_Comando & "@CapitaleSociale, "
            g_Comando = g_Comando & "" & SocioUnico.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & InLiquidazione.Checked.GetHashCode & ", "

            g_Comando = g_Comando & "" & PersonaGiuridicaRappresentanteFiscale.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & PersonaFisicaRappresentanteFiscale.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "@IDPaeseRappresentanteFiscale, "
            g_Comando = g_Comando & "@IDCodiceRappresentanteFiscale, "
            g_Comando = g_Comando & "@DenominazioneRappresentanteFiscale, "
            g_Comando = g_Comando & "@NomeRappresentanteFiscale, "
            g_Comando = g_Comando & "@CognomeRappresentanteFiscale, "

            g_Comando = g_Comando & "" & Art73.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "@CodiceCausalePagamentoRitenuta, "
            g_Comando = g_Comando & "@CodiceCausalePagamentoEnasarco, "

            g_Comando = g_Comando & "@Telefono, "
            g_Comando = g_Comando & "@Email "


            g_Comando = g_Comando & ")"

        End If
        ' The reader has to be closed here, before ExecuteNonQuery below can run on the same
        ' connection.
        Lettore.Close()

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' This command object already carried the earlier statements, so clearing its parameters
        ' means each name is bound exactly once. Every @ name used by either statement is bound
        ' below, so a new text column needs both a placeholder and a line here.
        Comando.Parameters.Clear()
        Comando.Parameters.AddWithValue("@IDPaeseCedente", IDPaeseCedente.Text)
        Comando.Parameters.AddWithValue("@IDCodiceCedente", IDCodiceCedente.Text)
        Comando.Parameters.AddWithValue("@DenominazioneCedente", DenominazioneCedente.Text)
        Comando.Parameters.AddWithValue("@NomeCedente", NomeCedente.Text)
        Comando.Parameters.AddWithValue("@CognomeCedente", CognomeCedente.Text)
        ' The full combo text is saved, such as "RF01 - Ordinario", while loading compares only
        ' its first four characters.
        Comando.Parameters.AddWithValue("@RegimeFiscaleCedente", RegimeFiscaleCedente.Text)
        Comando.Parameters.AddWithValue("@RiferimentoAmministrazione", RiferimentoAmministrazione.Text)
        Comando.Parameters.AddWithValue("@IndirizzoCedente", IndirizzoCedente.Text)
        Comando.Parameters.AddWithValue("@CapCedente", CapCedente.Text)
        Comando.Parameters.AddWithValue("@ComuneCedente", ComuneCedente.Text)
        Comando.Parameters.AddWithValue("@NazioneCedente", NazioneCedente.Text)
        Comando.Parameters.AddWithValue("@IndirizzoStabileOrganizzazione", IndirizzoStabileOrganizzazione.Text)
        Comando.Parameters.AddWithValue("@CapStabileOrganizzazione", CapStabileOrganizzazione.Text)
        Comando.Parameters.AddWithValue("@ComuneStabileOrganizzazione", ComuneStabileOrganizzazione.Text)
        Comando.Parameters.AddWithValue("@NazioneStabileOrganizzazione", NazioneStabileOrganizzazione.Text)
        Comando.Parameters.AddWithValue("@Ufficio", Ufficio.Text)
        Comando.Parameters.AddWithValue("@NumeroREA", NumeroREA.Text)
        ' CapitaleSociale is saved as the formatted text shown in the field, not as a number.
        Comando.Parameters.AddWithValue("@CapitaleSociale", CapitaleSociale.Text)
        Comando.Parameters.AddWithValue("@IDPaeseRappresentanteFiscale", IDPaeseRappresentanteFiscale.Text)
        Comando.Parameters.AddWithValue("@IDCodiceRappresentanteFiscale", IDCodiceRappresentanteFiscale.Text)
        Comando.Parameters.AddWithValue("@DenominazioneRappresentanteFiscale", DenominazioneRappresentanteFiscale.Text)
        Comando.Parameters.AddWithValue("@NomeRappresentanteFiscale", NomeRappresentanteFiscale.Text)
        Comando.Parameters.AddWithValue("@CognomeRappresentanteFiscale", CognomeRappresentanteFiscale.Text)
        Comando.Parameters.AddWithValue("@CodiceCausalePagamentoRitenuta", CodiceCausalePagamentoRitenuta.Text)
        Comando.Parameters.AddWithValue("@CodiceCausalePagamentoEnasarco", CodiceCausalePagamentoEnasarco.Text)
        Comando.Parameters.AddWithValue("@Telefono", Telefono.Text)
        Comando.Parameters.AddWithValue("@Email", Email.Text)
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Reached only when both statements ran without error; VerificaModificato relies on this
        ' flag to allow closing.
        RegistrazioneCompletata = True
        Modificato = False

        Cursor = Cursors.Default

        ' F_MsgBox is shown modally after every completed save, including saves started from
        ' VerificaModificato.
        F_MsgBox.ShowDialog()

    End Sub

    ''' <summary>
    ''' Closes the form, first offering to save while Modificato is set. A False result from
    ''' VerificaModificato (Cancel, or a save that did not complete) keeps the form open.
    ''' </summary>
    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click

        On Error Resume Next 'qui e' corretto

        If Modificato = True Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If
        Me.Close()
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Reformats the amount with g_DecimaliValuta decimals when the field loses focus, and blanks
    ''' it when the value converts to 0. Rewriting Text fires CapitaleSociale_TextChanged whenever
    ''' the new text differs, which sets Modificato even though the user only left the field.
    ''' </summary>
    Private Sub CapitaleSociale_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CapitaleSociale.LostFocus

        CapitaleSociale.Text = FormatNumber(ConvertiInNumero(CapitaleSociale.Text), g_DecimaliValuta)
        If ConvertiInNumero(CapitaleSociale.Text) = 0 Then CapitaleSociale.Text = ""

    End Sub

    ''' <summary>
    ''' Both '.' and ',' are turned into ',' as they are typed, so typing "1000.5" enters "1000,5".
    ''' </summary>
    Private Sub CapitaleSociale_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CapitaleSociale.KeyPress

        Select Case Asc(e.KeyChar)
            Case Asc("."), Asc(",")
                e.KeyChar = ","c
        End Select

    End Sub

    Private Sub InfoCausalePagamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoCausalePagamento.Click


        MsgBox("Codice della causale del pagamento della ritenuta d'acconto / Enasarco (codice presente nel modello 770S in caso di pubblica amministrazione o Certificazione Unica). Per informazioni su come reperire questo codice è consigliato consultare il proprio commercialista." & vbCrLf & vbCrLf & "(ad es. ""A"" per prestazioni di lavoro autonomo)", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Every handler from here to the end only marks the form as modified. Load clears the flag
    ''' after its own changes made by code.
    ''' </summary>
    Private Sub RegimeFiscaleCedente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegimeFiscaleCedente.SelectedIndexChanged
        Modificato = True
    End Sub

    Private Sub IDPaeseCedente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDPaeseCedente.TextChanged
        Modificato = True
    End Sub

    Private Sub IDCodiceCedente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDCodiceCedente.TextChanged
        Modificato = True
    End Sub

    Private Sub DenominazioneCedente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DenominazioneCedente.TextChanged
        Modificato = True
    End Sub

    Private Sub NomeCedente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NomeCedente.TextChanged
        Modificato = True
    End Sub

    Private Sub CognomeCedente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CognomeCedente.TextChanged
        Modificato = True
    End Sub

    Private Sub RiferimentoAmministrazione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiferimentoAmministrazione.TextChanged
        Modificato = True
    End Sub

    Private Sub IndirizzoCedente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndirizzoCedente.TextChanged
        Modificato = True
    End Sub

    Private Sub CapCedente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CapCedente.TextChanged
        Modificato = True
    End Sub

    Private Sub ComuneCedente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComuneCedente.TextChanged
        Modificato = True
    End Sub

    Private Sub NazioneCedente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NazioneCedente.TextChanged
        Modificato = True
    End Sub

    Private Sub IndirizzoStabileOrganizzazione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndirizzoStabileOrganizzazione.TextChanged
        Modificato = True
    End Sub

    Private Sub CapStabileOrganizzazione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CapStabileOrganizzazione.TextChanged
        Modificato = True
    End Sub

    Private Sub ComuneStabileOrganizzazione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComuneStabileOrganizzazione.TextChanged
        Modificato = True
    End Sub

    Private Sub NazioneStabileOrganizzazione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NazioneStabileOrganizzazione.TextChanged
        Modificato = True
    End Sub

    Private Sub Ufficio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ufficio.TextChanged
        Modificato = True
    End Sub

    Private Sub NumeroREA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumeroREA.TextChanged
        Modificato = True
    End Sub

    Private Sub CapitaleSociale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CapitaleSociale.TextChanged
        Modificato = True
    End Sub

    Private Sub IDPaeseRappresentanteFiscale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDPaeseRappresentanteFiscale.TextChanged
        Modificato = True
    End Sub

    Private Sub IDCodiceRappresentanteFiscale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDCodiceRappresentanteFiscale.TextChanged
        Modificato = True
    End Sub

    Private Sub DenominazioneRappresentanteFiscale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DenominazioneRappresentanteFiscale.TextChanged
        Modificato = True
    End Sub

    Private Sub NomeRappresentanteFiscale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NomeRappresentanteFiscale.TextChanged
        Modificato = True
    End Sub

    Private Sub CognomeRappresentanteFiscale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CognomeRappresentanteFiscale.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' These combos are marked only when the selected item changes; text typed without changing the
    ''' selection leaves Modificato as it is.
    ''' </summary>
    Private Sub CodiceCausalePagamentoRitenuta_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceCausalePagamentoRitenuta.SelectedIndexChanged
        Modificato = True
    End Sub

    Private Sub CodiceCausalePagamentoEnasarco_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceCausalePagamentoEnasarco.SelectedIndexChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Check controls use MouseUp rather than CheckedChanged, so values set by code during loading
    ''' do not mark the form. A toggle made with the keyboard fires no MouseUp, so it does not mark
    ''' the form either.
    ''' </summary>
    Private Sub Art73_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Art73.MouseUp
        Modificato = True
    End Sub

    Private Sub InLiquidazione_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InLiquidazione.MouseUp
        Modificato = True
    End Sub

    Private Sub SocioUnico_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SocioUnico.MouseUp
        Modificato = True
    End Sub

    ''' <summary>
    ''' For the person-type options the matching CheckedChanged handler runs as well, but only this
    ''' mouse handler touches Modificato.
    ''' </summary>
    Private Sub PersonaFisicaRappresentanteFiscale_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PersonaFisicaRappresentanteFiscale.MouseUp
        Modificato = True
    End Sub

    Private Sub PersonaGiuridicaRappresentanteFiscale_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PersonaGiuridicaRappresentanteFiscale.MouseUp
        Modificato = True
    End Sub

    Private Sub PersonaFisica_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PersonaFisica.MouseUp
        Modificato = True
    End Sub

    Private Sub PersonaGiuridica_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PersonaGiuridica.MouseUp
        Modificato = True
    End Sub


End Class
