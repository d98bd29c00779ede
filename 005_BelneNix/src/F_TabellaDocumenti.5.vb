' Part of the form that edits document types and the parameters tied to each type. The many mouse
' and key handlers all mark the record as modified by enabling SalvaParametri, but only once a
' Codice is present. SalvaParametri_Click then persists the values and disables the button again.
' Other handlers keep dependent controls consistent, and two combo handlers block incompatible
' pairings of Modello and electronic-invoice type. Deleting a type first checks whether it is in
' use, then removes the type and its parameters, renumbers Ordinamento through RiordinaDocumenti,
' and refreshes the grid, the support dataset and the menu flag.
Imports MySql.Data.MySqlClient
Partial Public Class F_TabellaDocumenti
    Inherits System.Windows.Forms.Form

#Region "CODICE TOCCO PER INDICARE CHE IL DOC. E' STATO MODIFICATO"
'MODIFICA
    Private Sub OrdinaAFornitoreMagazzino_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OrdinaAFornitoreMagazzino.MouseUp
        ' Every handler in this region applies the same rule: saving becomes possible only when
        ' Codice is non-empty, so edits on a blank record never enable SalvaParametri. MouseUp
        ' fires only for real mouse interaction, so setting Checked from code while a record is
        ' loaded does not mark it modified.
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub DatiAccompagnatori_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DatiAccompagnatori.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub CreaAutomaticamenteLotto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CreaAutomaticamenteLotto.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub Destinazione_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Destinazione.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub GestioneEvaso_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GestioneEvaso.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub AggiornaAcquisto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AggiornaAcquisto.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub AggiornaVendita1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AggiornaVendita1.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub AggiornaVendita2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AggiornaVendita2.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub AggiornaVendita3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AggiornaVendita3.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub AggiornaVendita4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AggiornaVendita4.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub AggiornaVendita5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AggiornaVendita5.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub EsportazioneXML_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EsportazioneXML.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub AbilitaFirmaFineDocumento_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AbilitaFirmaFineDocumento.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub VenditaAlBanco_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VenditaAlBanco.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub Agente_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Agente.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub Seriali_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Seriali.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub Lotti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lotti.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub CreaAutomaticamenteAnagraficaArticolo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CreaAutomaticamenteAnagraficaArticolo.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub AbilitaMessaggioFineDocumento_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AbilitaMessaggioFineDocumento.MouseUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    ''' <summary>
    ''' The enabling and disabling below runs on every change, including changes made from code,
    ''' because the suppression flag is tested only afterwards. The two special types differ only in
    ''' which cleanup routine runs and in whether TipoDocumentoFatturaElettronica stays usable. Any
    ''' other value, including empty text, re-enables every group.
    ''' </summary>
    Private Sub Tipologia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tipologia.SelectedIndexChanged
        Select Case Tipologia.Text
            Case "Fattura Conto Terzi"
                ' The parameters are cleared before the groups are locked, so the locked controls
                ' do not keep stale values that a later save would write.
                PulisciParametriDocumentoPerFatturaContoTerzi()
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                GroupBox9.Enabled = False
                GroupBox10.Enabled = False
                GroupBox13.Enabled = False
                GroupBox7.Enabled = False
                TipoDocumentoFatturaElettronica.Enabled = False
            Case "Integrazione"
                PulisciParametriDocumentoPerFatturaIntegrazione()
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                GroupBox9.Enabled = False
                GroupBox10.Enabled = False
                GroupBox13.Enabled = False
                GroupBox7.Enabled = False
                TipoDocumentoFatturaElettronica.Enabled = True
            Case Else
                GroupBox1.Enabled = True
                GroupBox2.Enabled = True
                GroupBox9.Enabled = True
                GroupBox10.Enabled = True
                GroupBox13.Enabled = True
                GroupBox7.Enabled = True
                TipoDocumentoFatturaElettronica.Enabled = True
        End Select
        ' When NonFareSelectedIndexChangedTipologia is True, the groups above are still switched
        ' but the document is not flagged as modified, so loading a record into the combo does not
        ' enable saving.
        If NonFareSelectedIndexChangedTipologia = True Then Exit Sub
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    ''' <summary>
    ''' KeyUp fires for any released key, including arrows and Tab, so merely moving through these
    ''' fields is enough to enable saving.
    ''' </summary>
    Private Sub PercentualeRicaricoAcquisto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PercentualeRicaricoAcquisto.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PercentualeRicaricoVendita1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PercentualeRicaricoVendita1.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PercentualeRicaricoVendita2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PercentualeRicaricoVendita2.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PercentualeRicaricoVendita3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PercentualeRicaricoVendita3.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PercentualeRicaricoVendita4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PercentualeRicaricoVendita4.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PercentualeRicaricoVendita5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PercentualeRicaricoVendita5.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PrezzoRicaricoAcquisto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoRicaricoAcquisto.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PrezzoRicaricoVendita1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoRicaricoVendita1.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PrezzoRicaricoVendita2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoRicaricoVendita2.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PrezzoRicaricoVendita3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoRicaricoVendita3.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PrezzoRicaricoVendita4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoRicaricoVendita4.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub PrezzoRicaricoVendita5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoRicaricoVendita5.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub Annotazioni_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Annotazioni.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub MessaggioFineDocumento_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MessaggioFineDocumento.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub DicituraFirmaFineDocumento_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DicituraFirmaFineDocumento.KeyUp
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub
#End Region

    ''' <summary>
    ''' Saving is followed by disabling the button, so it stays off until another edit re-enables it
    ''' through the handlers above.
    ''' </summary>
    Private Sub SalvaParametri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaParametri.Click
        SalvaParametriAssociatiDocumento()
        SalvaParametri.Enabled = False
    End Sub

    Private Sub SezioneTotaliInStampa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SezioneTotaliInStampa.SelectedIndexChanged
        ' This uses the same suppression flag as Tipologia, so one flag silences both combos while
        ' they are being filled.
        If NonFareSelectedIndexChangedTipologia = True Then Exit Sub
        If Codice.Text <> "" Then SalvaParametri.Enabled = True
    End Sub

    Private Sub ModelloDocumento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelloDocumento.TextChanged

    End Sub

    ''' <summary>
    ''' Rewrites Ordinamento as a gapless sequence starting at 1, keeping the current relative order
    ''' and ignoring rows with Indice 0. For example, stored values 2, 5 and 9 become 1, 2 and 3. It
    ''' is called after a deletion to close the hole left behind.
    ''' </summary>
    Public Sub RiordinaDocumenti()
        Dim cmd As New MySqlCommand
        'riordinamento dell'ordinamento dei documenti.
        g_Comando = "Select Indice from TabellaTipiDiDocumenti where Indice > 0 order by Ordinamento "
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        Dim NumeroDiRighe As Integer
        Dim ComandoInterno As String
        ' All UPDATE statements are collected into one string while reading and sent as a single
        ' batch. This is because the command and the connection cannot be reused for a write while
        ' this reader is still open.
        Dim RDatiInterno As MySqlDataReader = cmd.ExecuteReader()
        ComandoInterno = ""
        NumeroDiRighe = 1
        If RDatiInterno.HasRows Then
            Do While RDatiInterno.Read()
                ComandoInterno = ComandoInterno & "UPDATE TabellaTipiDiDocumenti SET "
                ComandoInterno = ComandoInterno & "Ordinamento = " & Val(NumeroDiRighe) & " "
                ComandoInterno = ComandoInterno & "WHERE Indice = " & RDatiInterno!Indice & "; "
                NumeroDiRighe = NumeroDiRighe + 1
            Loop
        End If
        ' The reader must be closed before ExecuteNonQuery runs on the same connection, because
        ' MySqlConnection allows only one open reader at a time.
        RDatiInterno.Close()
        ' With no qualifying rows the string stays empty and no statement is sent.
        If ComandoInterno <> "" Then
            cmd.CommandText = ComandoInterno
            cmd.Connection = ConnessioneDB
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        End If
    End Sub

    Private Sub Lotti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lotti.CheckedChanged
        ' Automatic lot creation is meaningful only when lots are enabled. Unchecking Lotti
        ' therefore clears and locks it, so a saved record never has automatic lots without lots.
        If Lotti.Checked = True Then
            CreaAutomaticamenteLotto.Enabled = True
        Else
            CreaAutomaticamenteLotto.Enabled = False
            CreaAutomaticamenteLotto.Checked = False
        End If
    End Sub

    Private Sub NuovoDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoDocumento.Click
        PulisciCampi()
        Codice.Focus()
    End Sub

    Private Sub CancellaTipoDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaTipoDocumento.Click
        Dim cmd As New MySqlCommand
        ' Val returns 0 both for an empty IndiceSelezione and for non-numeric text, so either case
        ' counts as nothing selected.
        If Val(IndiceSelezione.Text) = 0 Then
            MsgBox("Attenzione selezionare il documento da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Attenzione cancellare il documento selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        'controllo se il documento è stato usato in un documento.
        If Val(IndiceSelezione.Text) <> 0 And CreatiDocumentiConTipoDocumento(Codice.Text) = True Then
            MsgBox("Attenzione sono stati creati dei documenti con il tipo documento: " & vbLf & vbCr & Codice.Text & " ( " & Documento.Text & " ), impossibile cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' The type row is deleted by its index and its parameters by its code. The
        ' configuration-update statement from StringaScriviValoreAggiornamentoDB is appended to
        ' the same batch, so all three run in one ExecuteNonQuery call.
        g_Comando = "DELETE from TabellaTipiDiDocumenti where indice = " & Val(IndiceSelezione.Text) & ";"
        g_Comando = g_Comando & "DELETE from TabellaParametriDocumenti where CodiceDocumentoAssociato = '" & ConvertiInStringa(Codice.Text) & "';"
        cmd.CommandText = g_Comando & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        cmd.Connection = ConnessioneDB
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione tipologia documento (" & Codice.Text & " - " & Documento.Text & ")", False)
        End If

        'riordinamento dell'ordinamento dei documenti.
        RiordinaDocumenti()

        ' The fields are cleared before the grid reloads, so no control still shows the deleted
        ' type.
        PulisciCampi()
        AggiornaGriglia()

        'ricaricamento dataset di appoggio.
        CaricaDatasetGenericoDiAppoggio("TabellaTipologieDocumenti")
        'ricaricamento voci di menu documenti.
        F_PrimoAvvio.AggiornaSituazioneDocumentiInMenuInActivated = True
    End Sub

    Private Sub DocumentoDaTerzi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentoDaTerzi.CheckedChanged
        ' A document from third parties can be neither exported to XML nor handled by the app, so
        ' both options are cleared and locked. Unchecking unlocks them but leaves them unchecked.
        If DocumentoDaTerzi.Checked Then
            EsportazioneXML.Checked = False
            EsportazioneXML.Enabled = False
            GestibileDaAPP.Enabled = False
            GestibileDaAPP.Checked = False
        Else
            EsportazioneXML.Enabled = True
            GestibileDaAPP.Enabled = True
        End If
    End Sub

    Private Sub CreaDebito_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreaDebito.CheckedChanged
        ' Both credit and debit handlers evaluate the same combined condition, so the result does
        ' not depend on which box changed last. Agente stays usable while either box is checked
        ' and is cleared only when both are off.
        If CreaCredito.Checked = True Or CreaDebito.Checked = True Then
            Agente.Enabled = True
        Else
            Agente.Enabled = False
            Agente.Checked = False
        End If
    End Sub


    Private Sub CreaCredito_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreaCredito.CheckedChanged
        If CreaCredito.Checked = True Or CreaDebito.Checked = True Then
            Agente.Enabled = True
        Else
            Agente.Enabled = False
            Agente.Checked = False
        End If
    End Sub

    Private Sub ModelloDocumento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelloDocumento.SelectedIndexChanged
        ' Only the first four characters of the electronic-invoice type are compared, so
        ' descriptive text after the code does not matter. With TD07, TD08 or TD09 selected, only
        ' the Standard model is allowed.
        If Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD07" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD08" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD09" Then
            If ModelloDocumento.Text <> "Standard" Then
                ' Setting Text can raise this handler again. The second pass finds Standard and
                ' does nothing, so the message appears once.
                ModelloDocumento.Text = "Standard"
                MsgBox("Tipo di documento non selezionabile per il ""Tipo Fatt. Elettr."" selezionato!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the check in ModelloDocumento: the same three codes are refused whenever the
    ''' model is not Standard.
    ''' </summary>
    Private Sub TipoDocumentoFatturaElettronica_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoDocumentoFatturaElettronica.SelectedIndexChanged
        If ModelloDocumento.Text = "Standard" Then
            Return
        End If

        If Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) <> "TD07" And Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) <> "TD08" And Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) <> "TD09" Then
            Return
        End If

        ' The type is cleared rather than reverted, so the user has to pick a compatible code
        ' again.
        TipoDocumentoFatturaElettronica.Text = ""
        MsgBox("Tipo di documento non selezionabile per il ""Modello"" selezionato!", MsgBoxStyle.Critical)
    End Sub

    Private Sub InformazioniNature_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InformazioniNature.Click
        ' Errors are ignored so that closing a form that is not open, or was already disposed,
        ' does not stop it from being shown.
        On Error Resume Next
        ' The global is set before the form opens, so the information form has it available when
        ' it loads.
        g_ChiChiamaInformazioni = "TipologieFatturaElettronica"
        ' Closing before showing makes the default instance open fresh, so it picks up the current
        ' value of g_ChiChiamaInformazioni.
        F_InformazioniNEW.Close()
        F_InformazioniNEW.Show()
        On Error GoTo 0
    End Sub
End Class
