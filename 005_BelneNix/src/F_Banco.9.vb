' Drives the counter-sale form's keypad, its editing of a selected receipt row, the sub-total
' dialog and the choice of the document issued with the receipt. Keypad keys write into Comando
' while GroupBoxComando is visible, and into Riga2Display otherwise. X turns the displayed value
' into QuantitaDaInserire, and a non-zero quantity then changes how comma and backspace behave.
' Document selection runs ImpostaDocumentoDaCreare, then EsistenzaTipologiaDocumentoBanco,
' TrovaDatiDocumentoVenditaAlBanco and AggiornaDocumentoDiRiferimento in that order, filling the
' hidden document fields from DataSetGenericoDiAppoggio and the next number from MySQL. Customer
' and document choices are shared with other forms through g_ globals.
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Math
Imports System.Security.Cryptography.X509Certificates
Imports Ionic.Crc
Imports Ionic.Zip
Imports System.data.sqlclient


Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds a decimal comma to the field being typed. It refuses a second comma, and it refuses an
    ''' empty field, so a comma can never be the first character of Comando or of a blank
    ''' Riga2Display.
    ''' </summary>
    Private Sub TastoVirgola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TastoVirgola.Click
        Dim CaratterePremuto As String
        CaratterePremuto = ","
        If GroupBoxComando.Visible = True Then
            If VirgolaGiaInseritaInComando() = True Or Comando.Text = "" Then
                Exit Sub
            End If
        Else
            If VirgolaGiaInserita() = True Or Riga2Display.Text = "" Then
                Exit Sub
            End If
        End If
        ' With a quantity already pending after X, the comma starts a new value instead:
        ' Riga1Display is cleared and Riga2Display becomes ",". This branch runs even in command
        ' mode.
        If ConvertiInNumero(QuantitaDaInserire.Text) = 0 Then
            If GroupBoxComando.Visible = True Then
                Comando.Text = Comando.Text & CaratterePremuto
            Else
                If Riga1Display.Text = "" Then
                    ' The formatted zero shown on an idle display is replaced, not appended to, so
                    ' the result is "," rather than the zero text followed by a comma.
                    If Riga2Display.Text = FormatNumber(0, g_DecimaliValuta) Then
                        Riga2Display.Text = CaratterePremuto
                    Else
                        Riga2Display.Text = Riga2Display.Text & CaratterePremuto
                    End If
                Else
                    ' A non-empty Riga1Display means an earlier value is on screen, so the comma
                    ' begins a fresh entry.
                    Riga1Display.Text = ""
                    Riga2Display.Text = CaratterePremuto
                End If
            End If
        Else
            Riga1Display.Text = ""
            Riga2Display.Text = CaratterePremuto
        End If
    End Sub

    ''' <summary>
    ''' The digit keys all delegate to PremiTastoNumerico, which decides which field receives the
    ''' digit.
    ''' </summary>
    Private Sub Tasto3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto3.Click
        PremiTastoNumerico("3")
    End Sub


    Private Sub Tasto2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto2.Click
        PremiTastoNumerico("2")
    End Sub

    Private Sub Tasto4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto4.Click
        PremiTastoNumerico("4")
    End Sub

    Private Sub Tasto5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto5.Click
        PremiTastoNumerico("5")
    End Sub

    Private Sub Tasto6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto6.Click
        PremiTastoNumerico("6")
    End Sub

    Private Sub Tasto7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto7.Click
        PremiTastoNumerico("7")
    End Sub

    Private Sub Tasto8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto8.Click
        PremiTastoNumerico("8")
    End Sub

    Private Sub Tasto9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto9.Click
        PremiTastoNumerico("9")
    End Sub

    ''' <summary>
    ''' Deletes the last character of Comando in command mode. On the display it acts only when no
    ''' quantity is pending and Riga1Display is empty; otherwise the key does nothing.
    ''' </summary>
    Private Sub BackSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackSpace.Click
        If GroupBoxComando.Visible = True Then
            If Comando.Text = "" Then Exit Sub

            Comando.Text = Mid(Comando.Text, 1, Len(Comando.Text) - 1)

            ' se non è stato inserito una quantità 
        ElseIf Riga1Display.Text = "" And ConvertiInNumero(QuantitaDaInserire.Text) = 0 Then
            If Riga2Display.Text = "" Then Exit Sub

            ' The formatted zero is never trimmed. Removing the last remaining digit restores it,
            ' so for example "5" becomes the formatted zero instead of an empty display.
            If Riga2Display.Text <> FormatNumber(0, g_DecimaliValuta) Then
                Riga2Display.Text = Mid(Riga2Display.Text, 1, Len(Riga2Display.Text) - 1)
                If Riga2Display.Text = "" Then Riga2Display.Text = FormatNumber(0, g_DecimaliValuta)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts the displayed number into the pending quantity. For example, a display of "3" sets
    ''' QuantitaDaInserire to 3 and shows "3 X". Zero, negative or non-numeric values are ignored.
    ''' </summary>
    Private Sub X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X.Click
        If ConvertiInNumero((Riga2Display.Text)) <= 0 Then Exit Sub
        QuantitaDaInserire.Text = ConvertiInNumero((Riga2Display.Text))
        Riga2Display.Text = ConvertiInNumero((Riga2Display.Text)) & " X"
    End Sub


    ''' <summary>
    ''' Any change of selected row drops a half-typed command and hides the command box before the
    ''' edit buttons are re-enabled. RigaSelezionata holds the grid row index as text.
    ''' </summary>
    Private Sub RigaSelezionata_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RigaSelezionata.TextChanged
        TipoComando = ""
        Comando.Text = ""
        GroupBoxComando.Visible = False
        If RigaSelezionata.Text <> "" Then
            If RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(0).Value <> "" Then
                ' When the selected row is not the last one, price and quantity edits are allowed
                ' only if the next row's column 9 shows "Articolo". The last row is always
                ' editable.
                If RigheScontrino.RowCount - 1 > Val(RigaSelezionata.Text) Then
                    If RigheScontrino.Rows(Val(RigaSelezionata.Text) + 1).Cells(9).FormattedValue = "Articolo" Then
                        ModificaPrezzoRiga.Enabled = True
                        ModificaQuantitaRiga.Enabled = True
                    Else
                        ModificaPrezzoRiga.Enabled = False
                        ModificaQuantitaRiga.Enabled = False
                    End If
                Else
                    ModificaPrezzoRiga.Enabled = True
                    ModificaQuantitaRiga.Enabled = True
                End If
            End If
            ' The serial button follows the "Seriali" parameter of the current document code, and
            ' only the value 1 enables it.
            If TrovaParametriDocumento(CodiceDocumentoDaCreare.Text, "Seriali") = 1 Then
                Seriale.Enabled = True
                Seriale.Text = g_NomeCodiceIdentificativoArticolo
            Else
                Seriale.Enabled = False
            End If
        Else
            Seriale.Enabled = False
            ModificaPrezzoRiga.Enabled = False
            ModificaQuantitaRiga.Enabled = False
            GroupBoxComando.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Switches the keypad into quantity-edit mode and shows the command box 40 pixels above the
    ''' bottom of the receipt group. Unlike the price button it does not clear Comando, but a row
    ''' change clears it anyway.
    ''' </summary>
    Private Sub ModificaQuantitaRiga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificaQuantitaRiga.Click
        TipoComando = "ModificaQuantita"
        GroupBoxComando.Location = New Point(2, GroupBoxRigheScontrino.Height - 40)
        GroupBoxComando.Visible = True
        RigheScontrino.BringToFront()

        Comando.Focus()
    End Sub

    ''' <summary>
    ''' Same as the quantity button, but with TipoComando "ModificaPrezzo" and an emptied Comando.
    ''' </summary>
    Private Sub ModificaPrezzoRiga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificaPrezzoRiga.Click
        TipoComando = "ModificaPrezzo"
        GroupBoxComando.Location = New Point(2, GroupBoxRigheScontrino.Height - 40)
        GroupBoxComando.Visible = True
        Comando.Text = ""
        RigheScontrino.BringToFront()

        Comando.Focus()
    End Sub


    ''' <summary>
    ''' F_Documenti is loaded minimized if it is hidden, so it exists before the sub-total dialog
    ''' opens.
    ''' </summary>
    Private Sub SubTotale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubTotale.Click
        If F_Documenti.Visible = False Then
            F_Documenti.WindowState = FormWindowState.Minimized
            F_Documenti.Show()
            F_Documenti.WindowState = FormWindowState.Minimized
        End If
        ' The receipt-issued flag is reset before the dialog, so after the dialog it reflects only
        ' what happened during it.
        g_EmessoScontrino = False
        If CodiceCliente.Text <> "" Then
            g_CodiceClienteSelezionatoBanco = CodiceCliente.Text
            ' A non-numeric IndiceCliente gives index 0 through Val.
            g_IndiceClienteSelezionatoBanco = CLng(Val(IndiceCliente.Text))
            ' The sub-total shows this customer's VAT number / tax code.
            CaricaVariabiliDatiCliente(CodiceCliente.Text)
        Else
            g_CodiceClienteSelezionatoBanco = ""
            g_IndiceClienteSelezionatoBanco = 0
        End If


        F_Banco_SubTotale.ShowDialog()
        ActivatedDopoShowDialog(Me)

        ' Re-applies the same enabling rule as TotaleScontrino_TextChanged, because the dialog may
        ' have changed the total or the rows.
        If ConvertiInNumero(TotaleScontrino.Text) > 0 Or RigheScontrino.RowCount > 0 Then
            SubTotale.Enabled = True
        Else

            SubTotale.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Sub-total stays available while there is a positive total or at least one row.
    ''' </summary>
    Private Sub TotaleScontrino_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotaleScontrino.TextChanged
        If ConvertiInNumero(TotaleScontrino.Text) > 0 Or RigheScontrino.RowCount > 0 Then
            SubTotale.Enabled = True
        Else
            SubTotale.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the grid search over document types. Search globals are cleared first so a stale
    ''' result cannot be picked up.
    ''' </summary>
    Private Sub LabelDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDocumento.Click
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""

        ' Disposing the form means a new instance is shown for the "TipiDiDocumenti" search.
        F_CercaInGriglia.Dispose()

        g_CosaCercareInGriglia_FormCercaInGriglia = "TipiDiDocumenti"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
        F_CercaInGriglia.ShowDialog()
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        ' When nothing was chosen, the code falls back to the first document type marked for
        ' counter sale.
        If g_Descrizione1Ricercata <> "" Then
            g_CodiceDocumentoDaCreareBanco = g_Descrizione1Ricercata
        Else
            g_CodiceDocumentoDaCreareBanco = TrovaCodiceDocumentoVenditaAlBanco()
        End If
        ImpostaDocumentoDaCreare()

    End Sub

    ''' <summary>
    ''' Each of the three mode radio buttons recomputes the document on mouse-up.
    ''' </summary>
    Private Sub SoloScontrino_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloScontrino.MouseUp
        ImpostaDocumentoDaCreare()
    End Sub

    Private Sub ScontrinoPiuDocumento_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ScontrinoPiuDocumento.MouseUp
        ImpostaDocumentoDaCreare()
    End Sub

    Private Sub SoloDocumento_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloDocumento.MouseUp
        ImpostaDocumentoDaCreare()
    End Sub


    ''' <summary>
    ''' Picks the document to create, in this priority: an explicit g_CodiceDocumentoDaCreareBanco
    ''' always wins. Next comes the counter-sale type when the mode includes a document. Otherwise
    ''' the labels are hidden, and if no counter-sale type exists the form is forced to receipt-only
    ''' with the other modes disabled.
    ''' </summary>
    Public Sub ImpostaDocumentoDaCreare()

        DataDocumentoDaCreare.Text = FormatDateTime(Now, DateFormat.ShortDate)

        ' This call also writes the first counter-sale code into CodiceDocumentoDaCreare.Text as a
        ' side effect, so it must run before the branches below read or overwrite that field.
        Dim Trovato As Boolean = EsistenzaTipologiaDocumentoBanco()
        ScontrinoPiuDocumento.Enabled = True ' Di default è sempre cliccabile. può cmq rimanere un solo scontrino
        If g_CodiceDocumentoDaCreareBanco <> "" Then
            'Siamo in un caso particolare, dove il documento da creare è impostato a seconda dell'anagrafica. 
            'E' il caso più prioritario
            CodiceDocumentoDaCreare.Text = g_CodiceDocumentoDaCreareBanco
            LabelDocumento.Text = CodiceDocumentoDaCreare.Text
            TrovaDatiDocumentoVenditaAlBanco()
            AggiornaDocumentoDiRiferimento()
            LabelDocumento.Visible = True
            Label3.Visible = True
        Else

            If Trovato = True And (ScontrinoPiuDocumento.Checked = True Or SoloDocumento.Checked = True) Then
                'Allora il documento è DI FATTO indipendente dalla selezione
                CodiceDocumentoDaCreare.Text = TrovaCodiceDocumentoVenditaAlBanco()
                LabelDocumento.Text = CodiceDocumentoDaCreare.Text
                LabelDocumento.Visible = True
                Label3.Visible = True
                TrovaDatiDocumentoVenditaAlBanco()
                AggiornaDocumentoDiRiferimento()
            Else
                '------------------label mostra nome documento --------------------------------------
                LabelDocumento.Visible = False
                Label3.Visible = False
                If Trovato = False Then
                    CodiceDocumentoDaCreare.Text = ""
                    LabelDocumento.Text = "..."
                    DocumentoDiRiferimento.Text = "Nessun documento associato al banco"
                    SoloScontrino.Checked = True
                    SoloDocumento.Enabled = False
                    ScontrinoPiuDocumento.Enabled = False
                End If
            End If
        End If


        ' In receipt-only mode the reference text is blanked. The "no document" message is kept so
        ' the operator still sees why.
        If SoloScontrino.Checked = True And DocumentoDiRiferimento.Text <> "Nessun documento associato al banco" Then
            DocumentoDiRiferimento.Text = ""
        End If
        ' Parameters are loaded by the label text. In the receipt-only branch with an existing
        ' type, the label keeps its previous text; with no type it is "...".
        CaricaParametriDocumento(Trim(LabelDocumento.Text))
    End Sub


    ''' <summary>
    ''' Returns True if any document type has VenditaAlBanco = 1. It stores the code of the first
    ''' matching row, in Select order, into CodiceDocumentoDaCreare.Text.
    ''' </summary>
    Public Function EsistenzaTipologiaDocumentoBanco() As Boolean
        Dim Trovato As Boolean = False

        Dim Righe As DataRow
        Dim FiltroRicerca As String
        Dim righeFiltrate() As DataRow

        FiltroRicerca = "VenditaAlBanco = 1"
        righeFiltrate = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select(FiltroRicerca)
        If righeFiltrate.Count > 0 Then
            For Each Righe In righeFiltrate
                CodiceDocumentoDaCreare.Text = Righe("Codice").ToString
                Trovato = True
                Exit For
            Next
        End If

        Return Trovato
    End Function

    ''' <summary>
    ''' Copies Documento, Serie and Gruppo from the first type row matching CodiceDocumentoDaCreare.
    ''' If the code matches nothing, the three fields keep their previous values.
    ''' </summary>
    Public Sub TrovaDatiDocumentoVenditaAlBanco()

        'Prendo tutti i dati del documento di vendita al banco dalla tabella dei tipi di documento

        Dim Righe As DataRow
        Dim FiltroRicerca As String
        Dim righeFiltrate() As DataRow

        FiltroRicerca = "Codice = '" & ConvertiInStringa(CodiceDocumentoDaCreare.Text) & "'"

        righeFiltrate = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select(FiltroRicerca)

        If righeFiltrate.Count > 0 Then
            For Each Righe In righeFiltrate
                TipoDocumentoDaCreare.Text = Righe("Documento").ToString
                SerieDocumentoDaCreare.Text = Righe("Serie").ToString
                GruppoNumerazioneDocumentoDaCreare.Text = Righe("Gruppo").ToString
                Exit For
            Next
        End If
    End Sub

    ''' <summary>
    ''' Proposes the next document number for the current year by clock. Without a group it takes
    ''' the highest number for this code. With a group it takes the highest number across every type
    ''' sharing that Gruppo. For example, a highest number of 41 gives 42, and no rows give "1".
    ''' </summary>
    Public Sub AggiornaDocumentoDiRiferimento()
        Dim cmd As New MySqlCommand
        Dim DBrdr As MySqlDataReader

        If GruppoNumerazioneDocumentoDaCreare.Text = "" Then
            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti WHERE year(DataDocumento) = " & Year(DateValue(DateTime.Now)) & "  and CodiceDocumento = @CodiceDocumento order by NumeroDocumento desc"
            cmd.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoDaCreare.Text)
        Else
            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  WHERE TabellaTipiDiDocumenti.Gruppo = @Gruppo and year(TabellaDocumenti.DataDocumento) = " & Year(DateValue(DateTime.Now)) & "  order by TabellaDocumenti.NumeroDocumento desc"
            cmd.Parameters.AddWithValue("@Gruppo", GruppoNumerazioneDocumentoDaCreare.Text)
        End If

        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB

        DBrdr = cmd.ExecuteReader

        If DBrdr.HasRows Then
            DBrdr.Read()
            ' The reader's first row is the highest number because of the descending order.
            NumeroDocumentoDaCreare.Text = DBrdr.Item("NumeroDocumento") + 1
        Else
            NumeroDocumentoDaCreare.Text = "1"
        End If

        ' The reader is closed here because ConnessioneDB is shared and cannot run another command
        ' while a reader is open.
        DBrdr.Close()

        ' The series is appended directly after the number, for example "N° 42A", followed by the
        ' document date.
        If SerieDocumentoDaCreare.Text <> "" Then
            DocumentoDiRiferimento.Text = "Documento di riferimento: " & TipoDocumentoDaCreare.Text & " N° " & NumeroDocumentoDaCreare.Text & SerieDocumentoDaCreare.Text & " del " & DataDocumentoDaCreare.Text
        Else
            DocumentoDiRiferimento.Text = "Documento di riferimento: " & TipoDocumentoDaCreare.Text & " N° " & NumeroDocumentoDaCreare.Text & " del " & DataDocumentoDaCreare.Text

        End If
    End Sub
    ''' <summary>
    ''' Reports whether NumeroDocumentoDaCreare is already used in the year of
    ''' DataDocumentoDaCreare. It checks the same document code first, then, only when a group is
    ''' set and no hit was found, any type in the same Gruppo.
    ''' </summary>
    Public Function EsistenzaNumeroDocumento() As Boolean
        Dim cmd As New MySqlCommand
        Dim DBrdr As MySqlDataReader
        Dim LocComando As String
        Dim Trovato As Boolean = False

        LocComando = "Select Indice FROM TabellaDocumenti WHERE TabellaDocumenti.CodiceDocumento = @CodiceDocumento and year(datadocumento) = " & Year(DateValue(DataDocumentoDaCreare.Text)) & " and TabellaDocumenti.numerodocumento = " & Val(NumeroDocumentoDaCreare.Text) & ""

        cmd.CommandText = LocComando
        cmd.Connection = ConnessioneDB
        cmd.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoDaCreare.Text)

        DBrdr = cmd.ExecuteReader

        If DBrdr.HasRows Then
            DBrdr.Read()
            Trovato = True
        End If
        DBrdr.Close()
        If Trovato = True Or GruppoNumerazioneDocumentoDaCreare.Text = "" Then Return Trovato

        LocComando = " select TabellaDocumenti.Indice from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  where TabellaTipiDiDocumenti.Gruppo = @Gruppo and year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumentoDaCreare.Text)) & " and TabellaDocumenti.numerodocumento = " & Val(NumeroDocumentoDaCreare.Text) & ""
        cmd.CommandText = LocComando
        cmd.Connection = ConnessioneDB
        ' The command object is reused, so its @CodiceDocumento parameter must be removed before
        ' @Gruppo is added.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Gruppo", GruppoNumerazioneDocumentoDaCreare.Text)

        DBrdr = cmd.ExecuteReader

        If DBrdr.HasRows Then
            DBrdr.Read()
            Trovato = True
        End If
        DBrdr.Close()

        Return Trovato

    End Function

    ''' <summary>
    ''' Resets all g_Banco customer globals to empty, then fills them from the first
    ''' TabellaAnagrafiche row with this code. An unknown code leaves them all empty.
    ''' </summary>
    Public Sub CaricaVariabiliDatiCliente(ByVal CodiceTMP As String)
        Dim Cmd As New MySqlCommand

        g_BancoCodiceAnagrafica = ""
        g_BancoRagioneSocialeAnagrafica = ""
        g_BancoIndirizzoAnagrafica = ""
        g_BancoCapAnagrafica = ""
        g_BancoComuneAnagrafica = ""
        g_BancoProvinciaAnagrafica = ""
        g_BancoPartitaIvaAnagrafica = ""
        g_BancoCodiceFiscaleAnagrafica = ""
        g_BancoStatoAnagrafica = ""


        Dim Righe As DataRow
        Dim FiltroRicerca As String
        Dim righeFiltrate() As DataRow


        FiltroRicerca = "Codice = '" & ConvertiInStringa(CodiceTMP) & "'"

        righeFiltrate = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select(FiltroRicerca)

        If righeFiltrate.Count > 0 Then
            For Each Righe In righeFiltrate

                g_BancoCodiceAnagrafica = Righe("Codice").ToString
                g_BancoRagioneSocialeAnagrafica = Righe("RagioneSociale").ToString
                g_BancoIndirizzoAnagrafica = Righe("Indirizzo").ToString
                g_BancoCapAnagrafica = Righe("Cap").ToString
                g_BancoComuneAnagrafica = Righe("Comune").ToString
                g_BancoProvinciaAnagrafica = Righe("Provincia").ToString
                g_BancoPartitaIvaAnagrafica = Righe("PartitaIva").ToString
                g_BancoCodiceFiscaleAnagrafica = Righe("CodiceFiscale").ToString
                g_BancoStatoAnagrafica = Righe("Stato").ToString

                Exit For
            Next
        End If

    End Sub

End Class
