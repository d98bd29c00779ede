' Handles the menu commands of the startup form and fills its dashboard figures and chart grid.
' Most handlers open another form with Show, restore it to the normal window state and put focus
' on a field in it. Some of them run under On Error Resume Next, so a failure while opening or
' focusing is ignored. PersonalizzaSezioni shows the section dialog modally, then reloads only the
' tab pages that are still in PanelInfo. ValorizzaValoriAndamento runs three MySQL queries in turn
' on the shared ConnessioneDB connection and writes year-to-date sales, purchases, open credits
' and debits and the yearly trend into labels. DimensionaGriglia rebuilds the empty column layout
' of GrigliaPerGrafico.
Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniFunzioniGenerali
Imports BelneNix.FunzioniDataBase
Imports BelneNix.DichiarazioniGenerali
Imports BelneNix.DLL_Funzioni_Trasporti
Imports System.Security

Imports MySql.Data.MySqlClient


Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the inventory list and puts focus on its Dal field. On Error Resume Next lets the
    ''' cursor be reset even if Show, WindowState or Focus throws, and On Error GoTo 0 turns error
    ''' trapping off again before the handler returns.
    ''' </summary>
    Private Sub ElencoInventari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElencoInventari.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        F_ElencoInventari.Show()
        F_ElencoInventari.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
        F_ElencoInventari.Dal.Focus()
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' This handler has no error trap, so an exception from Show or Focus reaches the caller. Focus
    ''' goes to NumeroInventario so the user can type the inventory number at once.
    ''' </summary>
    Private Sub NuovoInventarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoInventario.Click
        Me.Cursor = Cursors.WaitCursor
        F_Inventario.Show()
        F_Inventario.WindowState = FormWindowState.Normal
        F_Inventario.NumeroInventario.Focus()
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Follows the same pattern as ElencoInventari_Click: errors are ignored, the cursor is reset
    ''' and focus goes to Dal.
    ''' </summary>
    Private Sub ElencoSchedeProduzione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElencoSchedeProduzione.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        F_ElencoSchedeProduzione.Show()
        F_ElencoSchedeProduzione.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
        F_ElencoSchedeProduzione.Dal.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' This handler has no error trap. Focus goes to CodiceArticolo on the bill-of-materials detail
    ''' form.
    ''' </summary>
    Private Sub DettaglioDistinta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DettaglioDistinta.Click
        Me.Cursor = Cursors.WaitCursor
        F_ATDettaglioDistinta.Show()
        F_ATDettaglioDistinta.WindowState = FormWindowState.Normal
        F_ATDettaglioDistinta.CodiceArticolo.Focus()
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Errors are ignored while the configuration form opens, and focus goes to RagioneSociale.
    ''' </summary>
    Private Sub Configurazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Configurazioni.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        F_Configurazioni.Show()
        F_Configurazioni.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
        F_Configurazioni.RagioneSociale.Focus()
        On Error GoTo 0
    End Sub


    Private Sub NuovoDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoDocumento.Click
        ' The item's ForeColor acts as the switch: the click opens a new default document only
        ' when the colour is MediumBlue, and any other colour makes it do nothing.
        If NuovoDocumento.ForeColor = Color.MediumBlue Then ApriNuovoDocumentoPredefinito()
    End Sub

    Private Sub NuovoDocumentoFornitore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoDocumentoFornitore.Click
        ' Uses the same colour check as NuovoDocumento_Click, but opens the default incoming
        ' document instead.
        If NuovoDocumentoFornitore.ForeColor = Color.MediumBlue Then ApriNuovoDocumentoIngressoPredefinito()
    End Sub

    ''' <summary>
    ''' Errors are ignored while the agents table opens, and focus goes to its Codice field.
    ''' </summary>
    Private Sub AgentiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgentiToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        F_TabellaAgenti.Show()
        F_TabellaAgenti.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
        F_TabellaAgenti.Codice.Focus()
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' This handler and the similar ones below leave the cursor unchanged and only ignore errors
    ''' while the form opens and takes focus.
    ''' </summary>
    Private Sub RiBa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiBa.Click
        On Error Resume Next
        F_RiBa.Show()
        F_RiBa.WindowState = FormWindowState.Normal
        F_RiBa.Dal.Focus()
        On Error GoTo 0
    End Sub


    Private Sub ProvvigioniAgenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProvvigioniAgenti.Click
        On Error Resume Next
        F_ProvvigioniAgenti.Show()
        F_ProvvigioniAgenti.WindowState = FormWindowState.Normal
        F_ProvvigioniAgenti.Dal.Focus()
        On Error GoTo 0
    End Sub


    Private Sub RegistroLiquidazioneIva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistroLiquidazioneIva.Click
        On Error Resume Next
        F_RegistroIva.Show()
        F_RegistroIva.WindowState = FormWindowState.Normal
        ' Focus goes to the grid of the VAT register, not to a date field.
        F_RegistroIva.Griglia.Focus()
        On Error GoTo 0
    End Sub


    Private Sub RaggruppamentoDocumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaggruppamentoDocumenti.Click
        On Error Resume Next
        F_RaggruppamentoDocumenti.Show()
        F_RaggruppamentoDocumenti.WindowState = FormWindowState.Normal
        F_RaggruppamentoDocumenti.CodiceAnagrafica.Focus()
        On Error GoTo 0
    End Sub


    Private Sub CondizioniAllegate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CondizioniAllegate.Click
        On Error Resume Next
        F_CondizioniAllegate.Show()
        F_CondizioniAllegate.WindowState = FormWindowState.Normal
        ' This form gets no field focus; BringToFront only raises it above the other open windows.
        F_CondizioniAllegate.BringToFront()
        On Error GoTo 0
    End Sub


    Private Sub ElencoClientiFornitori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElencoClientiFornitori.Click
        On Error Resume Next
        F_ElencoClientiFornitori.Show()
        F_ElencoClientiFornitori.WindowState = FormWindowState.Normal
        F_ElencoClientiFornitori.Tipologia.Focus()
        On Error GoTo 0
    End Sub

    Private Sub ConsultaCommesse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaCommesse.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        F_Commessa.Show()
        F_Commessa.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
        F_Commessa.CodiceCommessa.Focus()
        On Error GoTo 0
    End Sub

    Private Sub StampaMultiplaDocumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaMultiplaDocumenti.Click
        ' An open F_Documenti, checked by its form name, is closed before the automatic print form
        ' is shown.
        If VerificaFormAperto("F_Documenti") = True Then
            F_Documenti.Close()
        End If
        F_StampaAutomaticaDocumenti.Show()
    End Sub


    Private Sub StampaSituazioneCompletaPagamentiDocumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaSituazioneCompletaPagamentiDocumenti.Click
        On Error Resume Next
        F_SituazioneCompletaPagamentiDocumenti.Show()
        F_SituazioneCompletaPagamentiDocumenti.WindowState = FormWindowState.Normal
        F_SituazioneCompletaPagamentiDocumenti.Tutti.Focus()
        On Error GoTo 0
    End Sub

    Private Sub RitenuteDAcconto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RitenuteDAcconto.Click
        On Error Resume Next
        F_Ritenute.Show()
        F_Ritenute.WindowState = FormWindowState.Normal
        F_Ritenute.Dal.Focus()
        On Error GoTo 0
    End Sub

    Private Sub Enasarco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enasarco.Click
        On Error Resume Next
        F_Enasarco.Show()
        F_Enasarco.WindowState = FormWindowState.Normal
        F_Enasarco.Dal.Focus()
        On Error GoTo 0
    End Sub

    Private Sub PersonalizzaSezioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersonalizzaSezioni.Click
        ' PanelInfo is hidden and the flag is set before the modal dialog opens. ShowDialog blocks
        ' until the dialog closes, so the grid resizing and the reloads below use the sections as
        ' they are after the user's choices.
        PanelInfo.Visible = False
        AggiornaSituazioneSezioniInActivated = True
        F_SezioniAvvio.ShowDialog()
        DimensionaGrigliaSezioni()
        Me.Cursor = Cursors.WaitCursor
        ' Runs the dashboard steps in order: label values, chart grid columns, year-month grid
        ' layout, data load, then the chart redraw from that data.
        If PanelInfo.TabPages.Contains(TabPageDashboard) = True Then
            ValorizzaValoriAndamento()
            DimensionaGriglia()
            DimensionaGrigliaAnniMesi()
            CaricaGrigliaConfrontoAnniMesi()
            AggiornaGraficoConfrontoAnniMesi()
        End If
        ' InserisciScadenzeInGriglia runs here and again below when both the Documenti and
        ' Scadenze tabs are present.
        If PanelInfo.TabPages.Contains(TabPageDocumenti) = True Then
            InserisciUltimiDocumentiInGriglia()
            InserisciScadenzeInGriglia()
        End If
        If PanelInfo.TabPages.Contains(TabPageAutomezzi) = True Then
            InserisciScadenzeAutomezziAziendali()
        End If
        If PanelInfo.TabPages.Contains(TabPageMemo) = True Then
            InserisciMemo()
        End If
        If PanelInfo.TabPages.Contains(TabPageScadenze) = True Then
            InserisciScadenzeInGriglia()
        End If
        ' The four CaricaCampo calls run before InserisciArticoliSottoScorta, which fills the
        ' under-stock grid.
        If PanelInfo.TabPages.Contains(TabPageSottoscorta) = True Then
            CaricaCampo1()
            CaricaCampo2()
            CaricaCampo3()
            CaricaCampo4()
            InserisciArticoliSottoScorta()
        End If
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub TerminaSessioneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminaSessioneToolStripMenuItem.Click
        ' Reuses the TerminaSessione handler instead of repeating its code.
        TerminaSessione_Click("", AcceptButton)
    End Sub

    Private Sub DisconnettiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Disconnetti.Click
        ' Writes the disconnection to the log before any form is closed.
        ScriviLog(g_Utente, My.Computer.Name, System.DateTime.Now, "Disconnessione", False)

        ' The database selection form is shown first, and its name is passed to
        ' ChiudiTuttiFormAperti as the form to keep open. The global flag is True only while that
        ' call runs and is reset afterwards, so closing this form at any other time sees False.
        F_SelezioneDatabase.Show()
        g_PuoiChiudereFormPrimoAvvio = True
        ChiudiTuttiFormAperti("F_SelezioneDatabase")
        g_PuoiChiudereFormPrimoAvvio = False
    End Sub

    Private Sub Licenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Licenza.Click
        F_ContrattoLicenza.Show()
    End Sub


    Private Sub SollecitiPagamenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SollecitiPagamenti.Click
        On Error Resume Next
        F_SollecitiPagamenti.Show()
        F_SollecitiPagamenti.WindowState = FormWindowState.Normal
        F_SollecitiPagamenti.Nome.Focus()
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' One MySqlCommand is reused for three queries. Each reader is closed before the next
    ''' ExecuteReader, because a MySQL connection allows only one open reader at a time. When a
    ''' query returns no current-year row or a null sum, its label keeps its earlier text.
    ''' </summary>
    Public Sub ValorizzaValoriAndamento()
        Dim Comando As New MySqlCommand
        ' The date captions and chart legend come from the system clock: the current year and the
        ' year before it.
        LabelCreditiAl.Text = "Crediti al " & FormatDateTime(Now.Date, DateFormat.ShortDate)
        LabelDebitiAl.Text = "Debiti al " & FormatDateTime(Now.Date, DateFormat.ShortDate)
        LegendaAnnoInCorso.Text = Now.Year
        LegendaAnnoPrecedente.Text = Now.Year - 1

        Dim Andamento As Double
        Dim Stringa As String
        Dim Reader As MySqlDataReader
        Dim TotaleFatDiAnnoInCorso As Double = 0
        Dim TotaleAcqDiAnnoInCorso As Double = 0
        Dim TotaleFatDiAnnoPrecedente As Double = 0
        Dim TotaleAcqDiAnnoPrecedente As Double = 0
        Dim DataPartenzaAnnoPrecedente As String = ""
        ' Builds the same day and month of last year as d/m/yyyy text, so both years cover equal
        ' periods. On 29/02/2024 it gives "28/2/2023", because the previous year has no 29
        ' February. On 15/3/2025 it gives "15/3/2024".
        If Val(Now.Day) = 29 And Val(Now.Month) = 2 Then
            DataPartenzaAnnoPrecedente = "28/" & Now.Month & "/" & Now.Year - 1
        Else
            DataPartenzaAnnoPrecedente = Now.Day & "/" & Now.Month & "/" & Now.Year - 1
        End If
        ' Sums TotaleImponibileConSegno of the company's own documents (DocumentoDaTerzi = 0)
        ' whose type creates a credit or a debit. It covers two windows: 1 January to today, and 1
        ' January of last year to the same date last year. The results are grouped by year, newest
        ' first, so there are at most two rows. MIN(DataDocumento) is read only to find which year
        ' a row belongs to.
        Stringa = "Select MIN(DataDocumento) as DataDoc, sum(TabellaDocumenti.TotaleImponibileConSegno) as SommaTotale From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) WHERE (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) and TabellaParametriDocumenti.DocumentoDaTerzi = 0 and ((DataDocumento >= '" & ConvertiInDataPerDBMySQL("01/01/" & Now.Year) & "' and DataDocumento <= '" & ConvertiInDataPerDBMySQL(Now.Date) & "') or (DataDocumento >= '" & ConvertiInDataPerDBMySQL("01/01/" & Now.Year - 1) & "' and DataDocumento <= '" & ConvertiInDataPerDBMySQL(DataPartenzaAnnoPrecedente) & "'))"
        Stringa = Stringa & " GROUP BY Year(DataDocumento) ORDER BY Year(DataDocumento) DESC "
        Comando.CommandText = Stringa
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows Then
            While Reader.Read
                ' Only the current year's total is shown in LabelFatturato; the previous year's
                ' total is kept just for the trend below. Math.Abs removes the sign, so negative
                ' signed totals show as positive amounts.
                If Year(DateValue(Reader("DataDoc"))) = Now.Year Then
                    If Not IsDBNull(Reader("SommaTotale")) Then
                        LabelFatturato.Text = FormatNumber(Math.Abs(Reader("SommaTotale")), g_DecimaliValuta) & " " & "€"
                        TotaleFatDiAnnoInCorso = Math.Abs(Reader("SommaTotale"))
                    End If
                End If
                If Year(DateValue(Reader("DataDoc"))) = Now.Year - 1 Then
                    TotaleFatDiAnnoPrecedente = Math.Abs(Reader("SommaTotale"))
                End If
            End While
        End If
        Reader.Close()

        ' Same query as the sales one, but for documents from third parties (DocumentoDaTerzi =
        ' 1), and it filters and groups on DataRiferimento instead of DataDocumento.
        Stringa = "Select MIN(DataRiferimento) as DataRif, sum(TabellaDocumenti.TotaleImponibileConSegno) as SommaTotale From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) WHERE (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) and TabellaParametriDocumenti.DocumentoDaTerzi = 1 and ((DataRiferimento >= '" & ConvertiInDataPerDBMySQL("01/01/" & Now.Year) & "' and DataRiferimento <= '" & ConvertiInDataPerDBMySQL(Now.Date) & "') or (DataRiferimento >= '" & ConvertiInDataPerDBMySQL("01/01/" & Now.Year - 1) & "' and DataRiferimento <= '" & ConvertiInDataPerDBMySQL(DataPartenzaAnnoPrecedente) & "'))"
        Stringa = Stringa & " GROUP BY Year(DataRiferimento) ORDER BY Year(DataRiferimento) DESC "
        Comando.CommandText = Stringa
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows Then
            While Reader.Read
                If Year(DateValue(Reader("DataRif"))) = Now.Year Then
                    If Not IsDBNull(Reader("SommaTotale")) Then
                        LabelAcquisti.Text = FormatNumber(Math.Abs(Reader("SommaTotale")), g_DecimaliValuta) & " " & "€"
                        TotaleAcqDiAnnoInCorso = Math.Abs(Reader("SommaTotale"))
                    End If
                End If
                If Year(DateValue(Reader("DataRif"))) = Now.Year - 1 Then
                    TotaleAcqDiAnnoPrecedente = Math.Abs(Reader("SommaTotale"))
                End If
            End While
        End If
        Reader.Close()

        ' Sums ResiduoDaPagare of the open, visible due items whose date is today or earlier. Rows
        ' with a nonzero Avere go to SommaDiAvere, shown as credits. Rows with a nonzero Dare go
        ' to SommaDiDare, shown as debits. There is no GROUP BY, so the query returns a single
        ' row.
        Stringa = "select sum(CASE WHEN Dare <> 0 THEN ResiduoDaPagare ELSE 0 END) as SommaDiDare, sum(CASE WHEN Avere <> 0 THEN ResiduoDaPagare ELSE 0 END) as SommaDiAvere from TabellaScadenze LEFT JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaScadenze.CodiceDocumentoAssociato where TabellaScadenze.aperta = 1 and TabellaScadenze.Visibile = 1 and TabellaScadenze.Data <= '" & ConvertiInDataPerDBMySQL(Now.Date) & "' "
        Comando.CommandText = Stringa
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows Then
            While Reader.Read
                If Not IsDBNull(Reader("SommaDiAvere")) Then
                    LabelCrediti.Text = FormatNumber(Math.Abs(Reader("SommaDiAvere")), g_DecimaliValuta) & " " & "€"
                End If
                If Not IsDBNull(Reader("SommaDiDare")) Then
                    LabelDebiti.Text = FormatNumber(Math.Abs(Reader("SommaDiDare")), g_DecimaliValuta) & " " & "€"
                End If
            End While
        End If
        Reader.Close()

        ' The trend is computed only when both totals are nonzero, which also avoids dividing by
        ' zero; otherwise the label is cleared. Example: 120000 this year against 100000 last year
        ' gives ((120000 - 100000) / 100000) * 100 = 20, shown as "+ 20.00 %" in green. 90000
        ' gives -10, shown as "-10.00 %" in red.
        If TotaleFatDiAnnoInCorso <> 0 And TotaleFatDiAnnoPrecedente <> 0 Then
            Andamento = ((TotaleFatDiAnnoInCorso - TotaleFatDiAnnoPrecedente) / TotaleFatDiAnnoPrecedente) * 100
            Select Case Andamento
                Case Is > 0
                    LabelAndamentoFatturato.Text = Format(Andamento, "+ 0.00") & " " & "%"
                    LabelAndamentoFatturato.ForeColor = Color.Green
                Case Is < 0
                    LabelAndamentoFatturato.Text = Format(Andamento, "0.00") & " " & "%"
                    LabelAndamentoFatturato.ForeColor = Color.Red
                ' An exact zero trend leaves the colour from the previous run unchanged.
                Case Else
                    LabelAndamentoFatturato.Text = Format(Andamento, "0.00") & " " & "%"
            End Select
        Else
            LabelAndamentoFatturato.Text = ""
        End If

        ' Computes the purchase trend the same way as the sales trend, but never changes the label
        ' colour.
        If TotaleAcqDiAnnoInCorso <> 0 And TotaleAcqDiAnnoPrecedente <> 0 Then
            Andamento = ((TotaleAcqDiAnnoInCorso - TotaleAcqDiAnnoPrecedente) / TotaleAcqDiAnnoPrecedente) * 100
            Select Case Andamento
                Case Is > 0
                    LabelAndamentoAcquisti.Text = Format(Andamento, "+ 0.00") & " " & "%"
                Case Is < 0
                    LabelAndamentoAcquisti.Text = Format(Andamento, "0.00") & " " & "%"
                Case Else
                    LabelAndamentoAcquisti.Text = Format(Andamento, "0.00") & " " & "%"
            End Select
        Else
            LabelAndamentoAcquisti.Text = ""
        End If

    End Sub

    Public Sub DimensionaGriglia()
        ' Unbinds the grid and empties it down to no columns before the fixed layout is added, so
        ' repeated calls never stack columns.
        GrigliaPerGrafico.DataSource = Nothing
        GrigliaPerGrafico.RowCount = 1
        GrigliaPerGrafico.CurrentCell = Nothing
        GrigliaPerGrafico.ColumnCount = 0
        GrigliaPerGrafico.Refresh()

        ' Defines six columns in this order: a check box, then year, month, sales, purchases and
        ' balance. Widths are in pixels, and the amount columns are right-aligned.
        Dim Colonna0 As New DataGridViewCheckBoxColumn
        Colonna0.HeaderText = ""
        Colonna0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Colonna0.Width = 30

        Dim Colonna1 As New DataGridViewTextBoxColumn
        Colonna1.HeaderText = "Anno"
        Colonna1.DefaultCellStyle.ForeColor = Color.Gray
        Colonna1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Colonna1.Width = 60

        Dim Colonna2 As New DataGridViewTextBoxColumn
        Colonna2.HeaderText = "Mese"
        Colonna2.Width = 70

        Dim Colonna3 As New DataGridViewTextBoxColumn
        Colonna3.HeaderText = "Vendite"
        Colonna3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonna3.Width = 115

        Dim Colonna4 As New DataGridViewTextBoxColumn
        Colonna4.HeaderText = "Acquisti"
        Colonna4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonna4.Width = 115

        Dim Colonna5 As New DataGridViewTextBoxColumn
        Colonna5.HeaderText = "Saldo"
        Colonna5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonna5.Width = 115

        ' The columns are inserted at positions 0 to 5 in order, which matches the order the other
        ' grid methods expect.
        GrigliaPerGrafico.Columns.Insert(0, Colonna0)
        GrigliaPerGrafico.Columns.Insert(1, Colonna1)
        GrigliaPerGrafico.Columns.Insert(2, Colonna2)
        GrigliaPerGrafico.Columns.Insert(3, Colonna3)
        GrigliaPerGrafico.Columns.Insert(4, Colonna4)
        GrigliaPerGrafico.Columns.Insert(5, Colonna5)

        ' Every column is made not sortable, so clicking a header never reorders the rows away
        ' from the order in which they were loaded.
        For I As Integer = 0 To GrigliaPerGrafico.ColumnCount - 1
            GrigliaPerGrafico.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

End Class
