' Loads one assistance-sheet record from MySQL, chosen by the index in the Indice field, into the
' form's controls. While it fills fields that other code watches, it sets guard flags and clears
' them straight after. Once the reader is closed it fills the date, time and duration, then
' refreshes the dependent parts in order: rows, customer variables, destination combo,
' attachments, totals and calculation warnings. It also keeps a new sheet's number unique within
' its code and year, colours the title by sheet code, opens a window from a background worker and
' asks before closing a modified form.
Imports MySql.Data.MySqlClient
Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only while CaricaSchedaAssistenza writes TipoSchedaAssistenza.Text, so code that
    ''' reads it can tell a load from a user change.
    ''' </summary>
    Dim NonFareSelectChangeTipoDocumento As Boolean
    ''' <summary>
    ''' Same guard as above, held True only while RagioneSociale.Text is filled from the record.
    ''' </summary>
    Dim NonAggiornareAnagrafica As Boolean
    Public TipoAnagrafica As String
    ''' <summary>
    ''' Holds LabelAvanzamentoRiparazione.Text as it stands at the end of CaricaSchedaAssistenza,
    ''' after CalcolaIdWeb has run.
    ''' </summary>
    Dim StatoSchedaTMP As String

    ''' <summary>
    ''' When True, CaricaSchedaAssistenza reloads only the header and skips CaricaRighe and
    ''' ValorizzaVariabiliAnagrafica.
    ''' </summary>
    Dim CliccatoPulsanteSalva As Boolean

    ''' <summary>
    ''' Reads one row with a data reader and copies each column into its control. Several columns go
    ''' into controls without an IsDBNull test, so those columns are expected to hold values. The
    ''' date, time and duration are kept in locals and applied only after the reader is closed. The
    ''' method ends by clearing Modificato, so the load itself does not count as an edit.
    ''' </summary>
    Public Sub CaricaSchedaAssistenza()
        Dim RDR As MySqlDataReader
        Dim Rs As New MySqlCommand
        Dim DataInterventoRiparazioneTMP As String = ""
        Dim OraInterventoTMP As String = ""
        Dim DurataInterventoTMP As String = ""

        ' The appointments grid is refreshed first, before the sheet record is read.
        AggiornaSituazioneGrigliaAppuntamenti()

        '-------------------------------------------------------------------------------------------
        'APRO IL RECORDSET DELLA SCHEDA ASSISTENZA
        '-------------------------------------------------------------------------------------------
        g_Comando = " select * from TabellaSchedaAssistenza where indice = " & Val(Indice.Text) & " "

        ' Val turns non-numeric or empty text into 0, so a blank Indice queries index 0.
        Rs.CommandText = g_Comando
        Rs.Connection = ConnessioneDB

        RDR = Rs.ExecuteReader
        ' If no row matches, the controls keep their earlier contents, and the three locals stay
        ' empty for the assignments after the reader is closed.
        If RDR.HasRows Then
            RDR.Read()

            ' The guard covers only the TipoSchedaAssistenza assignment. It is cleared before
            ' NumeroSchedaAssistenza is set.
            NonFareSelectChangeTipoDocumento = True
            CodiceSchedaAssistenza.Text = RDR!CodiceSchedaAssistenza
            TipoSchedaAssistenza.Text = RDR!TipoSchedaAssistenza
            NonFareSelectChangeTipoDocumento = False
            NumeroSchedaAssistenza.Text = RDR!NumeroSchedaAssistenza
            DataSchedaAssistenza.Text = RDR!DataSchedaAssistenza
            DataInterventoRiparazioneTMP = RDR!DataInterventoRiparazione
            ' Nullable columns fall back to an empty string, or False for check boxes, so a NULL
            ' never reaches a Text property.
            If Not IsDBNull(RDR!OraIntervento) Then
                OraInterventoTMP = RDR!OraIntervento
            Else
                OraInterventoTMP = ""
            End If
            If Not IsDBNull(RDR!DurataIntervento) Then
                DurataInterventoTMP = RDR!DurataIntervento
            Else
                DurataInterventoTMP = ""
            End If
            ' The same guard pattern is used for Incaricato, with a flag declared outside this
            ' file.
            NonEseguireSelectIndexChangedIncaricato = True
            Incaricato.Text = RDR!Incaricato
            NonEseguireSelectIndexChangedIncaricato = False
            StatoIntervento.Text = RDR!StatoIntervento
            Annotazioni.Text = RDR!Annotazioni

            IndiceAnagrafica.Text = RDR!IndiceAnagrafica
            CodiceAnagrafica.Text = RDR!CodiceAnagrafica

            ' An empty stored code is replaced by a computed one only when the global setting asks
            ' for it. The new code is not written back here.
            If CodiceAnagrafica.Text = "" Then
                If g_ProponiCodiceAnagraficaAutomaticamente = True Then
                    CodiceAnagrafica.Text = CalcolaCodiceAnagrafica()
                End If
            End If

            NonAggiornareAnagrafica = True
            RagioneSociale.Text = RDR!RagioneSociale
            NonAggiornareAnagrafica = False
            Indirizzo.Text = RDR!Indirizzo
            Cap.Text = RDR!Cap
            Comune.Text = RDR!Comune
            Provincia.Text = RDR!Provincia
            PartitaIva.Text = RDR!PartitaIva
            CodiceFiscale.Text = RDR!CodiceFiscale
            Stato.Text = RDR!Stato

            RagioneSocialeDestinazione.Text = RDR!RagioneSocialeDestinazione
            IndirizzoDestinazione.Text = RDR!IndirizzoDestinazione
            CapDestinazione.Text = RDR!CapDestinazione
            ComuneDestinazione.Text = RDR!ComuneDestinazione
            ProvinciaDestinazione.Text = RDR!ProvinciaDestinazione
            StatoDestinazione.Text = RDR!StatoDestinazione
            TelefonoDestinazione.Text = RDR!TelefonoDestinazione
            NoteDestinazione.Text = RDR!NoteDestinazione

            InterventoRiparazioneRichiesta.Text = RDR!InterventoRiparazioneRichiesta
            InterventoRiparazioneEffettuata.Text = RDR!InterventoRiparazioneEffettuata

            ' The stored progress is clamped to the bar's Maximum. For example, with Maximum 100 a
            ' stored 120 shows as 100, while NULL shows as 0.
            If Not IsDBNull(RDR!ValoreAvanzamentoRiparazione) Then
                If RDR!ValoreAvanzamentoRiparazione > AvanzamentoRiparazione.Maximum Then
                    AvanzamentoRiparazione.Value = AvanzamentoRiparazione.Maximum
                Else
                    AvanzamentoRiparazione.Value = RDR!ValoreAvanzamentoRiparazione
                End If
            Else
                AvanzamentoRiparazione.Value = 0
            End If
            If Not IsDBNull(RDR!Fatturato) Then
                Fatturato.Checked = Converti10(RDR!Fatturato)
            Else
                Fatturato.Checked = False
            End If
            If Not IsDBNull(RDR!DocumentoDiRiferimento) Then
                DocumentoDiRiferimento.Text = RDR!DocumentoDiRiferimento
            Else
                DocumentoDiRiferimento.Text = ""
            End If

            If Not IsDBNull(RDR!ZonaDestinazione) Then
                ZonaDestinazione.Text = RDR!ZonaDestinazione
            Else
                ZonaDestinazione.Text = ""
            End If

            If Not IsDBNull(RDR!DescrizioneArticolo) Then
                DescrizioneArticolo.Text = RDR!DescrizioneArticolo
            Else
                DescrizioneArticolo.Text = ""
            End If
            If Not IsDBNull(RDR!MarcaArticolo) Then
                MarcaArticolo.Text = RDR!MarcaArticolo
            Else
                MarcaArticolo.Text = ""
            End If
            If Not IsDBNull(RDR!ModelloArticolo) Then
                ModelloArticolo.Text = RDR!ModelloArticolo
            Else
                ModelloArticolo.Text = ""
            End If
            If Not IsDBNull(RDR!SerialeArticolo) Then
                SerialeArticolo.Text = RDR!SerialeArticolo
            Else
                SerialeArticolo.Text = ""
            End If
            If Not IsDBNull(RDR!AccessoriArticolo) Then
                AccessoriArticolo.Text = RDR!AccessoriArticolo
            Else
                AccessoriArticolo.Text = ""
            End If
            If Not IsDBNull(RDR!NoteArticolo) Then
                NoteArticolo.Text = RDR!NoteArticolo
            Else
                NoteArticolo.Text = ""
            End If
            If Not IsDBNull(RDR!IvaInclusa) Then
                IvaInclusa.Checked = Converti10(RDR!IvaInclusa)
            Else
                IvaInclusa.Checked = False
            End If

            If Not IsDBNull(RDR!Cognome) Then
                Cognome.Text = RDR!Cognome
            Else
                Cognome.Text = ""
            End If

            If Not IsDBNull(RDR!Nome) Then
                Nome.Text = RDR!Nome
            Else
                Nome.Text = ""
            End If
            If Not IsDBNull(RDR!Email) Then
                Email.Text = RDR!Email
            Else
                Email.Text = ""
            End If

            ' Only the three listed strings change the radio buttons; any other value leaves them
            ' as they were. A NULL selects AziendaPrivata.
            If Not IsDBNull(RDR!TipoAnagrafica) Then
                Select Case RDR!TipoAnagrafica

                    Case "AziendaPrivata"
                        AziendaPrivata.Checked = True
                        UtentePrivato.Checked = False
                        PubblicaAmministrazione.Checked = False

                    Case "UtentePrivato"
                        UtentePrivato.Checked = True
                        AziendaPrivata.Checked = False
                        PubblicaAmministrazione.Checked = False

                    Case "PubblicaAmministrazione"
                        PubblicaAmministrazione.Checked = True
                        AziendaPrivata.Checked = False
                        UtentePrivato.Checked = False

                End Select
            Else

                AziendaPrivata.Checked = True
            End If
            If Not IsDBNull(RDR!CodiceDestinazione) Then
                CodiceDestinazione.Text = RDR!CodiceDestinazione
            Else
                CodiceDestinazione.Text = ""
            End If
            If Not IsDBNull(RDR!CodiceUfficio) Then
                CodiceUfficio.Text = RDR!CodiceUfficio
            Else
                CodiceUfficio.Text = ""
            End If
            If Not IsDBNull(RDR!PEC) Then
                PEC.Text = RDR!PEC
            Else
                PEC.Text = ""
            End If
            If Not IsDBNull(RDR!Altro) Then
                Altro.Text = RDR!Altro
            Else
                Altro.Text = ""
            End If

        End If
        ' The reader must be closed before the helper calls below, because a MySQL connection
        ' allows only one open reader at a time.
        RDR.Close()

        ' These values come from the record read above, or stay empty if no row was found.
        DataInterventoRiparazione.Value = DataInterventoRiparazioneTMP
        OraIntervento.Text = OraInterventoTMP
        DurataIntervento.Text = DurataInterventoTMP

        CalcolaIdWeb()

        ' Taken after CalcolaIdWeb, so it reflects the label as the load leaves it.
        StatoSchedaTMP = LabelAvanzamentoRiparazione.Text

        ' After a save, rows and customer variables already in memory are kept rather than
        ' reloaded.
        If CliccatoPulsanteSalva = False Then
            '-------------------------------------------------------------------------------------------
            'CICLO LE RIGHE RELATIVE AL DOCUMENTO 
            '-------------------------------------------------------------------------------------------
            CaricaRighe()

            '------------------------------------------------------------------------------------------------
            'AGGIORNO LE VARIABILI INTERNE CON LO STATO DIVERSO DA QUELLO ATTUALE DELLA ANAGRAFICA DELLA SCHEDA
            '------------------------------------------------------------------------------------------------
            ValorizzaVariabiliAnagrafica()
        End If
        CaricaComboRagioneSocialeDestinazione()
        AggiornaLabelAllegati()

        ' Totals are computed after the rows are in place. The warning box then shows only when
        ' ProblemiDiCalcoloSuScheda reports a problem.
        CalcolaTotali()

        If ProblemiDiCalcoloSuScheda() = True Then
            GroupBoxProblemiDiCalcoloSuScheda.Visible = True
        Else
            GroupBoxProblemiDiCalcoloSuScheda.Visible = False
        End If

        KeyPreview = False
        Modificato = False
    End Sub

    ''' <summary>
    ''' Runs only for a sheet not yet saved (Indice 0). It first looks for an existing sheet with
    ''' the same code, year of DataSchedaAssistenza and number. If one exists, it takes the highest
    ''' number for that code and year and proposes the next one. For example, with numbers 1 to 7
    ''' used and 5 typed, the user is told and the field becomes 8.
    ''' </summary>
    Public Sub ControllaSeEsisteNumeroSchedaAssistenza()
        Dim Rs As New MySqlCommand
        Dim RDR As MySqlDataReader

        If Val(Indice.Text) <> 0 Then
            Exit Sub
        End If

        g_Comando = "Select Indice " _
        & "FROM TabellaSchedaAssistenza " _
        & "WHERE TabellaSchedaAssistenza.CodiceSchedaAssistenza = @CodiceSchedaAssistenza " _
        & "and year(DataSchedaAssistenza) = " & DateAndTime.Year(DateValue(DataSchedaAssistenza.Text)) & " " _
        & "and TabellaSchedaAssistenza.NumeroSchedaAssistenza = " & Val(NumeroSchedaAssistenza.Text) & ""

        ' The second query reuses this command, so the same @CodiceSchedaAssistenza parameter
        ' still applies to it.
        Rs.Parameters.AddWithValue("@CodiceSchedaAssistenza", CodiceSchedaAssistenza.Text)
        Rs.CommandText = g_Comando
        Rs.Connection = ConnessioneDB

        RDR = Rs.ExecuteReader

        ' Each branch closes the first reader before the connection is used again.
        If Not RDR.HasRows Then
            RDR.Close()
        Else
            RDR.Close()

            g_Comando = "Select NumeroSchedaAssistenza " _
            & "FROM TabellaSchedaAssistenza " _
            & "WHERE TabellaSchedaAssistenza.CodiceSchedaAssistenza = @CodiceSchedaAssistenza " _
            & "and year(DataSchedaAssistenza) = " & DateAndTime.Year(DateValue(DataSchedaAssistenza.Text)) & " " _
            & "order by NumeroSchedaAssistenza desc "

            Rs.CommandText = g_Comando
            Rs.Connection = ConnessioneDB

            RDR = Rs.ExecuteReader

            If RDR.HasRows Then

                RDR.Read()


                ' The rows are ordered descending, so this first row holds the highest number used
                ' for that code and year.
                If RDR!NumeroSchedaAssistenza >= Val(NumeroSchedaAssistenza.Text) Then
                    MsgBox("Attenzione, numero esistente. Verrà automaticamente inserito il primo numero disponibile!", vbInformation)
                    NumeroSchedaAssistenza.Text = Val(RDR!NumeroSchedaAssistenza) + 1
                End If

            End If
            RDR.Close()
        End If


    End Sub

    ''' <summary>
    ''' The title colour is recomputed whenever the title text changes.
    ''' </summary>
    Private Sub LabelMenuTitolo_TextChanged(sender As Object, e As EventArgs) Handles LabelMenuTitolo.TextChanged
        ColoraLabelTitolo()
    End Sub

    ''' <summary>
    ''' Sheets whose code is INT use the global interventions colour. Every other code uses a light
    ''' grey, RGB 240,240,240.
    ''' </summary>
    Public Sub ColoraLabelTitolo()
        If CodiceSchedaAssistenza.Text = "INT" Then
            LabelMenuTitolo.ForeColor = g_ColoreInterventi
        Else
            LabelMenuTitolo.ForeColor = Color.FromArgb(240, 240, 240)
        End If
    End Sub

    ''' <summary>
    ''' The worker passes this form and a function returning F_ComunicazioneDataBaseWeb to
    ''' ApriFinestraDaWorker.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ApriFinestraDaWorker(Me, Function() F_ComunicazioneDataBaseWeb)
    End Sub

    ''' <summary>
    ''' If there are unsaved changes, the form closes only when VerificaModificato returns True. A
    ''' False result cancels the close.
    ''' </summary>
    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        If Modificato = True Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        Me.Close()
    End Sub
End Class
