' Part of the document-editing form. It adds computed contribution rows (cassa previdenziale or
' Rivalsa INPS) to the Righe grid, based on the taxable total of the rows above them. It also
' keeps the VAT settlement date field in line with document type and third-party status, counts
' and deletes the document's attachments in TabellaAllegati over ConnessioneDB_FILE, and fills the
' job (commessa) combos from the in-memory TabellaCommesse. It can copy the grid rows into the
' label-printing form. Many handlers set Modificato to flag unsaved changes, and some also call
' CalcolaTotali. The NonAggiornareCommessa flag stops the commessa combos from re-triggering each
' other.
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports ActiveReports
Imports zxing
Imports System.Data.OleDb
Imports ionic.Zip
Imports System.Security.Cryptography
Imports System.Web
Imports System.Net.Mail
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Math


Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a percentage row at RigaDoveScrivereTMP. The row type comes from the typed code
    ''' ("#CC" or "#RI", trimmed and case-insensitive) when DaInserimentoCodice is true, and from
    ''' the menu label otherwise. The percentage is applied to the sum of the totals of the rows
    ''' above. For example, totals of 100 and 200 with a 4% cassa rate give 300 / 100 * 4 = 12. If
    ''' no type matches, ValoreRiga stays 0 and cells 0 and 1 are left alone, but quantity, VAT code
    ''' and price are still written.
    ''' </summary>
    Sub InserisciRigaCalcolata2(RigaDoveScrivereTMP As Integer, DaInserimentoCodice As Boolean, CodiceTMP As String, AggiungiRigaCalcolataTMP As String)
        Dim TotaleImponibile As Double = 0
        Dim ValoreRiga As Double = 0
        Dim CodiceIvaTMP As String = ""

        ' The bound includes the target row, but the k <> RigaDoveScrivereTMP test skips it. Rows
        ' with a zero total, such as comment-only rows, neither add to the base nor supply a VAT
        ' code.
        For k = 0 To RigaDoveScrivereTMP
            If ConvertiInNumero(Righe.Rows(k).Cells(NumColPrezzoTotale).FormattedValue) <> 0 And k <> RigaDoveScrivereTMP Then
                TotaleImponibile = TotaleImponibile + ConvertiInNumeroPerDB(Righe.Rows(k).Cells(NumColPrezzoTotale).FormattedValue)
                ' After the loop, this holds the VAT code of the last contributing row above the
                ' target. It stays empty when no row contributes.
                CodiceIvaTMP = Righe.Rows(k).Cells(9).FormattedValue
            End If
        Next

        If Not DaInserimentoCodice Then
            If AggiungiRigaCalcolataTMP = "Contributo cassa" Then
                ValoreRiga = TotaleImponibile / 100 * g_PercentualeContributoCassaPrevidenziale
            End If
            If AggiungiRigaCalcolataTMP = "Rivalsa INPS" Then
                ValoreRiga = TotaleImponibile / 100 * g_PercentualeRivalsaINPS
            End If
        Else
            If UCase(Trim(CodiceTMP)) = "#CC" Then
                ValoreRiga = TotaleImponibile / 100 * g_PercentualeContributoCassaPrevidenziale
            End If
            If UCase(Trim(CodiceTMP)) = "#RI" Then
                ValoreRiga = TotaleImponibile / 100 * g_PercentualeRivalsaINPS
            End If
        End If

        ' When VAT is not included, the description also shows the taxable base, formatted with
        ' g_DecimaliValuta decimals, so the reader can see what the percentage was applied to.
        If Not DaInserimentoCodice Then
            If AggiungiRigaCalcolataTMP = "Contributo cassa" Then
                Righe.Rows(RigaDoveScrivereTMP).Cells(0).Value = g_CodiceRigaContributoCassaPrevidenziale
                If IvaInclusa.Checked Then
                    Righe.Rows(RigaDoveScrivereTMP).Cells(1).Value = "Contributo cassa previdenziale " & g_PercentualeContributoCassaPrevidenziale & "%"
                Else
                    Righe.Rows(RigaDoveScrivereTMP).Cells(1).Value = "Contributo cassa previdenziale " & g_PercentualeContributoCassaPrevidenziale & "%  su (" & FormatNumber(TotaleImponibile, g_DecimaliValuta) & " €)"
                End If
            End If
            If AggiungiRigaCalcolataTMP = "Rivalsa INPS" Then
                Righe.Rows(RigaDoveScrivereTMP).Cells(0).Value = g_CodiceRigaRivalsaINPS
                If IvaInclusa.Checked Then
                    Righe.Rows(RigaDoveScrivereTMP).Cells(1).Value = "Rivalsa INPS " & g_PercentualeRivalsaINPS & "%"
                Else
                    Righe.Rows(RigaDoveScrivereTMP).Cells(1).Value = "Rivalsa INPS " & g_PercentualeRivalsaINPS & "%  su (" & FormatNumber(TotaleImponibile, g_DecimaliValuta) & " €)"
                End If
            End If
        Else
            If UCase(Trim(CodiceTMP)) = "#CC" Then
                Righe.Rows(RigaDoveScrivereTMP).Cells(0).Value = g_CodiceRigaContributoCassaPrevidenziale
                If IvaInclusa.Checked Then
                    Righe.Rows(RigaDoveScrivereTMP).Cells(1).Value = "Contributo cassa previdenziale " & g_PercentualeContributoCassaPrevidenziale & "%"
                Else
                    Righe.Rows(RigaDoveScrivereTMP).Cells(1).Value = "Contributo cassa previdenziale " & g_PercentualeContributoCassaPrevidenziale & "%  su (" & FormatNumber(TotaleImponibile, g_DecimaliValuta) & " €)"
                End If
            End If
            If UCase(Trim(CodiceTMP)) = "#RI" Then
                Righe.Rows(RigaDoveScrivereTMP).Cells(0).Value = g_CodiceRigaRivalsaINPS
                If IvaInclusa.Checked Then
                    Righe.Rows(RigaDoveScrivereTMP).Cells(1).Value = "Rivalsa INPS " & g_PercentualeRivalsaINPS & "%"
                Else
                    Righe.Rows(RigaDoveScrivereTMP).Cells(1).Value = "Rivalsa INPS " & g_PercentualeRivalsaINPS & "%  su (" & FormatNumber(TotaleImponibile, g_DecimaliValuta) & " €)"
                End If
            End If
        End If

        ' Quantity is fixed at 1, so the unit price in cell 4 equals the computed contribution.
        Righe.Rows(RigaDoveScrivereTMP).Cells(3).Value = FormatNumber(1, DecimaliQtaDocumento)
        ' The VAT code must be in cell 9 before the next step, because the VAT-inclusive price
        ' reads the rate back from this cell.
        Righe.Rows(RigaDoveScrivereTMP).Cells(9).Value = CodiceIvaTMP
        ' In VAT-inclusive mode the net contribution is grossed up with the rate of the inherited
        ' code, so it is consistent with the other rows' prices.
        If IvaInclusa.Checked Then
            Righe.Rows(RigaDoveScrivereTMP).Cells(4).Value = FormatNumber(AggiungiIva(ValoreRiga, TrovaValoreCodiceIva(Trim(Righe.Rows(RigaDoveScrivereTMP).Cells(9).FormattedValue))), DecimaliPrezzoDocumento)
        Else
            Righe.Rows(RigaDoveScrivereTMP).Cells(4).Value = FormatNumber(ValoreRiga, DecimaliPrezzoDocumento)
        End If
        ' The row total is computed by TotaleRiga from the cells just written, so it must come
        ' after quantity, price and VAT code.
        Righe.Rows(RigaDoveScrivereTMP).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(RigaDoveScrivereTMP), g_DecimaliValuta)
        Righe.ClearSelection()
    End Sub

    ''' <summary>
    ''' Ticking the box only resyncs it with the withholding checkbox. Recalculating totals and
    ''' flagging the change are done in the MouseUp handler below.
    ''' </summary>
    Private Sub SplitPayment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitPayment.CheckedChanged
        SincronizzaCheckSplitERitenuta()
    End Sub
    Private Sub SplitPayment_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SplitPayment.MouseUp
        CalcolaTotali()
        Modificato = True
    End Sub

    ''' <summary>
    ''' The current text is passed to the calendar through g_DataSelezionata. An empty value after
    ''' the dialog closes leaves the field unchanged. Errors are suppressed for the whole handler.
    ''' </summary>
    Private Sub DataLiquidazioneIva_DoubleClick(sender As Object, e As System.EventArgs) Handles DataLiquidazioneIva.DoubleClick
        On Error Resume Next
        g_DataSelezionata = DataLiquidazioneIva.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            DataLiquidazioneIva.Text = g_DataSelezionata
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Any key released in the field shows this hint, so the date is meant to be changed by
    ''' double-click.
    ''' </summary>
    Private Sub DataLiquidazioneIva_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataLiquidazioneIva.KeyUp

        MsgBox("Doppio click per modificare la data!", MsgBoxStyle.Information)

    End Sub
    ''' <summary>
    ''' On leaving the field the text is normalized with ConvertiInData. Anything IsDateCris rejects
    ''' is replaced with today's date.
    ''' </summary>
    Private Sub DataLiquidazioneIva_LostFocus(sender As Object, e As System.EventArgs) Handles DataLiquidazioneIva.LostFocus

        DataLiquidazioneIva.Text = ConvertiInData(DataLiquidazioneIva.Text)

        If Not IsDateCris(DataLiquidazioneIva.Text) Then
            DataLiquidazioneIva.Text = Now.Date
        End If

    End Sub
    Private Sub DataLiquidazioneIva_TextChanged(sender As Object, e As System.EventArgs) Handles DataLiquidazioneIva.TextChanged
        Modificato = True
    End Sub
    ''' <summary>
    ''' Sets the VAT settlement date from the document's state. It does nothing while a document is
    ''' loading, so a stored date is not overwritten. For own documents, the field is enabled when
    ''' CreaCreditoDebito is set or the type is Autofattura. Autofattura takes DataRiferimento, the
    ''' others take DataDocumento. Otherwise the field is cleared and disabled.
    ''' </summary>
    Sub AggiornaCampoDataLiquidazioneIva()
        Dim TipoRiscossioneIvaAllIncasso As Boolean = True
        Dim Fornitore As Boolean

        If CaricamentoDocumentoInCorso = True Then
            Exit Sub
        End If

        If DaTerzi.Checked = False Then

            If CreaCreditoDebito.Text <> "" Or TipologiaParametriDocumento.Text = "Autofattura" Then
                If TipologiaParametriDocumento.Text = "Autofattura" Then
                    DataLiquidazioneIva.Enabled = True
                    DataLiquidazioneIva.Text = DataRiferimento.Text
                Else
                    DataLiquidazioneIva.Enabled = True
                    DataLiquidazioneIva.Text = DataDocumento.Text
                End If
            Else
                DataLiquidazioneIva.Text = ""
                DataLiquidazioneIva.Enabled = False
            End If
        Else

            ' TipoRiscossioneIvaAllIncasso is always True here, so this test matches whenever
            ' DaTerzi is checked. For third-party documents the reference date is used when
            ' CreaCreditoDebito is set.
            If DaTerzi.Checked = TipoRiscossioneIvaAllIncasso Then

                If CreaCreditoDebito.Text <> "" Then
                    DataLiquidazioneIva.Enabled = True
                    DataLiquidazioneIva.Text = DataRiferimento.Text
                Else
                    DataLiquidazioneIva.Text = ""
                    DataLiquidazioneIva.Enabled = False
                End If
            End If

        End If

        ' Only an enabled field is recolored. It is white when the esigibilità label reads
        ' "IMMEDIATA", including the literal quotes, and WhiteSmoke otherwise.
        If DataLiquidazioneIva.Enabled = True Then
            If Trim(LabelEsigibilitaIva.Text) = """IMMEDIATA""" Then
                DataLiquidazioneIva.BackColor = Color.White
            Else
                DataLiquidazioneIva.BackColor = Color.WhiteSmoke
            End If
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then sets g_RicaricaComboAgentiInDocumenti and opens the agents table
    ''' without a modal dialog, so this form keeps running. Errors are suppressed.
    ''' </summary>
    Private Sub LabelAgentiDisabilitato_Click(sender As System.Object, e As System.EventArgs) Handles LabelAgentiDisabilitato.Click
        On Error Resume Next
        If MsgBox("Nessun agente configurato, aprire la tabella agenti?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then
            Exit Sub
        End If
        g_RicaricaComboAgentiInDocumenti = True
        Me.Cursor = Cursors.WaitCursor

        F_TabellaAgenti.Show()
        F_TabellaAgenti.WindowState = FormWindowState.Normal

        Me.Cursor = Cursors.Default

        F_TabellaAgenti.Codice.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' One-shot timer that hides the item-not-available notice and stops itself.
    ''' </summary>
    Private Sub TimerArticoloNonDisponibile_Tick(sender As System.Object, e As System.EventArgs) Handles TimerArticoloNonDisponibile.Tick
        InfoArticoloNonDisponibile.Visible = False
        TimerArticoloNonDisponibile.Stop()
        TimerArticoloNonDisponibile.Enabled = False
    End Sub

    Private Sub DescrizioneSpese_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles DescrizioneSpese.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The exact text "Allegati ..." also means "no attachments" to CancellaAllegati, so the two
    ''' texts set here must stay the same as that check.
    ''' </summary>
    Sub AggiornaLabelAllegati()
        Dim NumeroFiles As Integer = 0

        Allegati.Text = "Allegati ..."
        Allegati.Image = ImmagineAllegati1.Image

        NumeroFiles = ContaNumeroAllegati(Val(Indice.Text))
        If NumeroFiles > 0 Then
            Allegati.Text = "Allegati (" & NumeroFiles & ")"
            Allegati.Image = ImmagineAllegati.Image
        Else
            Allegati.Text = "Allegati ..."
            Allegati.Image = ImmagineAllegati1.Image
        End If

    End Sub

    ''' <summary>
    ''' Counts the rows of type 'Documenti' in TabellaAllegati linked to the form's current
    ''' Indice.Text, using ConnessioneDB_FILE, which must already be open. COUNT(*) returns one row,
    ''' and a null or missing result is treated as 0. The reader is closed before returning.
    ''' </summary>
    Function ContaNumeroAllegati(IndiceDocumentoTMP As Long) As Integer
        Dim rs As New MySqlCommand
        Dim NumeroAllegati As Integer

        Dim Query As String = " select count(*) as SommaFile from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Documenti'"
        rs.CommandText = Query

        rs.Connection = ConnessioneDB_FILE
        Dim rd As MySqlDataReader
        rd = rs.ExecuteReader
        If rd.HasRows Then
            rd.Read()
            If Not IsDBNull(rd("SommaFile")) Then
                NumeroAllegati = rd("SommaFile")
            Else
                NumeroAllegati = 0
            End If
        Else
            NumeroAllegati = 0
        End If

        rd.Close()
        Return NumeroAllegati
    End Function

    ''' <summary>
    ''' Read-only licences are refused. After the modal attachments dialog closes, the label is
    ''' refreshed so it reflects any files added or removed.
    ''' </summary>
    Private Sub Allegati_Click(sender As System.Object, e As System.EventArgs) Handles Allegati.Click
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        g_ChiChiamaFinestraAllegati = "Documenti"
        F_Allegati.ShowDialog()
        AggiornaLabelAllegati()
    End Sub

    ''' <summary>
    ''' Deletes all attachment rows of the current document. It skips the query when the label shows
    ''' no attachments, so the result depends on AggiornaLabelAllegati having been run for this
    ''' document.
    ''' </summary>
    Sub CancellaAllegati()
        Dim rs As New MySqlCommand

        If Allegati.Text = "Allegati ..." Then
            Exit Sub
        End If

        g_Comando = "DELETE from TabellaAllegati where IndiceAssociato = " & Val(Indice.Text) & " and Tipo = 'Documenti'"

        rs.CommandText = g_Comando
        rs.Connection = ConnessioneDB_FILE

        rs.ExecuteNonQuery()

        rs.Dispose()

    End Sub

    ''' <summary>
    ''' Both combos are refilled from TabellaCommesse in the same order, each starting with a blank
    ''' item. Position i in DescrizioneCommessa therefore matches position i in IndiceCommessa, and
    ''' the selection handler relies on this. The table must already be loaded into
    ''' DataSetGenericoDiAppoggio.
    ''' </summary>
    Sub CaricaCommesse()
        IndiceCommessa.Text = ""
        IndiceCommessa.Items.Clear()
        IndiceCommessa.Items.Add("")

        DescrizioneCommessa.Text = ""
        DescrizioneCommessa.Items.Clear()
        DescrizioneCommessa.Items.Add("")

        For k = 0 To DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Rows.Count - 1

            IndiceCommessa.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Rows(k)("Indice").ToString)
            DescrizioneCommessa.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Rows(k)("Descrizione").ToString)

        Next
    End Sub

    ''' <summary>
    ''' Maps the chosen description to the index at the same position, then reloads the job fields
    ''' by index. Picking the blank first item gives an empty index, which Val reads as 0.
    ''' </summary>
    Private Sub DescrizioneCommessa_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles DescrizioneCommessa.SelectedIndexChanged
        If NonAggiornareCommessa = True Then
            Exit Sub
        End If
        IndiceCommessa.Text = IndiceCommessa.Items(DescrizioneCommessa.SelectedIndex)
        CaricaDatiCommessa("Indice")
    End Sub

    Private Sub ResetCampiCommessa_Click(sender As System.Object, e As System.EventArgs) Handles ResetCampiCommessa.Click
        PulisciCampiCommessa()
        CodiceCommessa.Focus()
    End Sub

    ''' <summary>
    ''' Stores the selected job index for F_Commessa and closes any open instance before showing it,
    ''' so the form starts from that index.
    ''' </summary>
    Private Sub ApriCommessa_Click(sender As System.Object, e As System.EventArgs) Handles ApriCommessa.Click
        g_IndiceCommessa = Val(IndiceCommessa.Text)
        ChiudiForm(F_Commessa)
        F_Commessa.Show()
    End Sub

    ''' <summary>
    ''' Looks up the job in the cached table by numeric Indice or by quoted Codice, escaped with
    ''' ConvertiInStringa. Only the first matching row fills the fields. If nothing matches, all job
    ''' fields are cleared.
    ''' </summary>
    Sub CaricaDatiCommessa(Tramite As String)
        Dim Trovato As Boolean = False


        Select Case Tramite

            Case "Indice"

                Dim SelezioneCommessa() As DataRow
                Dim RigaCommessa As DataRow

                SelezioneCommessa = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Indice = " & Val(IndiceCommessa.Text))
                If SelezioneCommessa.Count > 0 Then
                    For Each RigaCommessa In SelezioneCommessa

                        IndiceCommessa.Text = RigaCommessa("Indice").ToString
                        CodiceCommessa.Text = RigaCommessa("Codice").ToString
                        ' The flag is raised around the description assignment, so the
                        ' SelectedIndexChanged handler does not start a second lookup by index.
                        NonAggiornareCommessa = True
                        DescrizioneCommessa.Text = RigaCommessa("Descrizione").ToString
                        NonAggiornareCommessa = False
                        AnnotazioniCommessa.Text = RigaCommessa("Annotazioni").ToString
                        Trovato = True
                        Exit For
                    Next
                End If

            Case "Codice"

                Dim SelezioneCommessa() As DataRow
                Dim RigaCommessa As DataRow

                SelezioneCommessa = DataSetGenericoDiAppoggio.Tables("TabellaCommesse").Select("Codice = '" & ConvertiInStringa(CodiceCommessa.Text) & "'")
                If SelezioneCommessa.Count > 0 Then
                    For Each RigaCommessa In SelezioneCommessa

                        IndiceCommessa.Text = RigaCommessa("Indice").ToString
                        CodiceCommessa.Text = RigaCommessa("Codice").ToString
                        NonAggiornareCommessa = True
                        DescrizioneCommessa.Text = RigaCommessa("Descrizione").ToString
                        NonAggiornareCommessa = False
                        AnnotazioniCommessa.Text = RigaCommessa("Annotazioni").ToString
                        Trovato = True
                        Exit For
                    Next
                End If

        End Select

        If Trovato = False Then
            PulisciCampiCommessa()
        End If
    End Sub

    Private Sub DescrizioneCommessa_TextChanged(sender As System.Object, e As System.EventArgs) Handles DescrizioneCommessa.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' The profit form is shown modally and disposed afterwards, so each opening starts with a new
    ''' instance.
    ''' </summary>
    Private Sub CalcolaGuadagnoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CalcolaGuadagnoToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor
        F_GuadagnoDocumento.ShowDialog()
        F_GuadagnoDocumento.Dispose()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Copies every line with a positive quantity into the label-printing grid, excluding the
    ''' grid's trailing new-row placeholder (hence RowCount - 2). The integer part of the quantity
    ''' becomes the label count. For example, "3,70" gives Val = 3, so 3 labels.
    ''' </summary>
    Private Sub StampaEtichetteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StampaEtichetteToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        ChiudiForm(F_StampaEtichette)
        F_StampaEtichette.Show()
        F_StampaEtichette.Campo1.Focus()

        For k = 0 To Righe.RowCount - 2
            If ConvertiInNumeroPerDB(Righe.Rows(k).Cells(3).FormattedValue) > 0 Then

                ' The target grid also keeps a new-row placeholder at the end, so RowCount - 2
                ' addresses the row just added.
                F_StampaEtichette.GrigliaStampaEtichette.Rows.Add()
                F_StampaEtichette.GrigliaStampaEtichette.Rows(F_StampaEtichette.GrigliaStampaEtichette.RowCount - 2).Cells(0).Value = TrovaIndiceArticoloDaCodice(Righe.Rows(k).Cells(0).FormattedValue)
                F_StampaEtichette.GrigliaStampaEtichette.Rows(F_StampaEtichette.GrigliaStampaEtichette.RowCount - 2).Cells(1).Value = Righe.Rows(k).Cells(0).FormattedValue
                F_StampaEtichette.GrigliaStampaEtichette.Rows(F_StampaEtichette.GrigliaStampaEtichette.RowCount - 2).Cells(2).Value = Righe.Rows(k).Cells(0).FormattedValue
                F_StampaEtichette.GrigliaStampaEtichette.Rows(F_StampaEtichette.GrigliaStampaEtichette.RowCount - 2).Cells(3).Value = Righe.Rows(k).Cells(1).FormattedValue
                ' Column 5 receives the unit price after the two discounts in cells 7 and 8 are
                ' applied by CalcolaSconto. Column 4 is left empty.
                F_StampaEtichette.GrigliaStampaEtichette.Rows(F_StampaEtichette.GrigliaStampaEtichette.RowCount - 2).Cells(5).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Righe.Rows(k).Cells(4).FormattedValue), ConvertiInNumeroPerDB(Righe.Rows(k).Cells(7).FormattedValue), ConvertiInNumeroPerDB(Righe.Rows(k).Cells(8).FormattedValue)), DecimaliPrezzoDocumento)

                F_StampaEtichette.GrigliaStampaEtichette.Rows(F_StampaEtichette.GrigliaStampaEtichette.RowCount - 2).Cells(6).Value = Int(Val(Righe.Rows(k).Cells(3).FormattedValue))
                F_StampaEtichette.GrigliaStampaEtichette.Rows(F_StampaEtichette.GrigliaStampaEtichette.RowCount - 2).Cells(7).Value = TrovaCodiceABarreArticolo(Trim(Righe.Rows(k).Cells(0).FormattedValue))
                F_StampaEtichette.GrigliaStampaEtichette.Rows(F_StampaEtichette.GrigliaStampaEtichette.RowCount - 2).Cells(4).Value = ""

                ' The running total adds to whatever the label form already holds, and the caption
                ' is updated on each row.
                F_StampaEtichette.NumeroEtichetteDaStampareTMP = F_StampaEtichette.NumeroEtichetteDaStampareTMP + Int(Val(Righe.Rows(k).Cells(3).FormattedValue))
                F_StampaEtichette.LabelEtichetteDaStampare.Text = F_StampaEtichette.NumeroEtichetteDaStampareTMP & " Etichette da stampare"
            End If
        Next

        F_StampaEtichette.GrigliaStampaEtichette.Focus()
        ' Leaves the cursor on column 2 of the placeholder row, ready for more items to be typed.
        F_StampaEtichette.GrigliaStampaEtichette.CurrentCell = F_StampaEtichette.GrigliaStampaEtichette.Item(2, F_StampaEtichette.GrigliaStampaEtichette.RowCount - 1)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The withholding-on-expenses option changes the totals, so they are recalculated. The two
    ''' "paid" checkboxes below only flag the document as modified.
    ''' </summary>
    Private Sub RitenutaSuSpese_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RitenutaSuSpese.MouseUp
        Modificato = True
        CalcolaTotali()
    End Sub

    Private Sub RitenutaPagata_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RitenutaPagata.MouseUp
        Modificato = True
    End Sub

    Private Sub EnasarcoPagato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EnasarcoPagato.MouseUp
        Modificato = True
    End Sub

End Class
