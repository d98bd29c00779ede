' Form that shows how far the documents that create a credit or a debit have been paid, filtered
' by year, document type, agent, counterparty and direction. Load fills the filter combos from
' MySQL and from the shared agents table, and the direction options rebuild the counterparty list.
' Aggiorna rebuilds the payments table, then the temporary grid, then the visible grid, and
' finally shows the totals. Flags such as NonFareSelectedIndexChanged and NonLanciareAggiorna are
' set around changes made by code so that event handlers skip their work. VisualizzaSituazione is
' enabled whenever a filter changes and disabled once Aggiorna has run.
Imports MySql.Data.MySqlClient
Imports System.Windows
Imports System.Data.OleDb

Partial Public Class F_SituazioneCompletaPagamentiDocumenti
    Inherits System.Windows.Forms.Form

#Region "Varie Form"

    Private Sub F_SituazioneCompletaPagamentiDocumenti_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' ridimensionamento form da parametri
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then

            ' The size is read from the shared ResizeForm.ini under this form's name: "No" applies
            ' the stored Width and Height, "Si" maximizes, and any other value, or a missing file,
            ' leaves the designer size.
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)

                ' Integer division centres the form in the working area; a 1080 high area and a
                ' 600 high form give Top = 540 - 300 = 240.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If

        End If

    End Sub

    Private Sub F_SituazioneCompletaPagamentiDocumenti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Work is done only when the shared refresh flag is True, and the flag is cleared at once,
        ' so later activations do nothing until it is set again.
        If g_AggiornaF_SituazionePagamentiDocumenti = False Then
            Exit Sub
        End If

        g_AggiornaF_SituazionePagamentiDocumenti = False

        VisualizzaSituazione.Enabled = True

        ' Zero means there is no scroll position to restore; otherwise the grid is scrolled to the
        ' stored row plus one, and the value is reset so it is used only once.
        If g_PrimaRigaVisualizzata <> 0 Then
            Griglia.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzata + 1
            g_PrimaRigaVisualizzata = 0
        End If

    End Sub

    Private Sub F_SituazioneCompletaPagamentiDocumenti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Resume Next lets each step run even if an earlier one fails, for example when closing
        ' the preview form raises an error.
        On Error Resume Next

        F_AnteprimaDiStampa.Close()

        ' Boolean.GetHashCode gives 1 for True and 0 for False, so the checkbox is stored as an
        ' integer flag that Load reads back.
        ScriviVarInteger("F_SituazioneCompletaPagamentiDocumenti_OmettiDocumentiSaldati", OmettiDocumentiSaldati.Checked.GetHashCode)

        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)

        On Error GoTo 0

    End Sub

#End Region

    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi.Click

        Me.Close()

    End Sub

    Private Sub F_SituazioneCompletaPagamentiDocumenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        Dim i As Integer
        Dim UnColore As System.Drawing.Color


        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Situazione dettagliata pagamenti documenti"

        Griglia.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        GrigliaTemp.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular)
        GrigliaTemp.DefaultCellStyle.ForeColor = Color.Black

        ' The blank first entry means no year; the inclusive loop then adds the current year and
        ' one earlier year for each step up to the bound.
        Anno.Items.Add("")
        For i = 0 To NumeroColonnaTabellaDocumentiRagioneSociale
            Anno.Items.Add(Year(Now) - i)
        Next

        ' Aggiorna returns at once while this flag is True, so setting the default year here does
        ' not start a refresh through any handler that calls it.
        NonLanciareAggiorna = True
        Anno.Text = Year(Date.Now)
        NonLanciareAggiorna = False

        ' The flag stays on while the document combo is refilled, so its selection handlers ignore
        ' the changes made by code.
        NonFareSelectChangeCodiceDocumento = True
        CaricaDocumenti()
        NonFareSelectChangeCodiceDocumento = False

        CaricaAgenti()

        SoloDocumentiInUscita.TabStop = False
        SoloDocumentiInIngresso.TabStop = False
        Tutti.TabStop = False

        ' Suppresses RagioneSociale_SelectedIndexChanged while the combo is rebuilt, so it does
        ' not copy an index or query the database.
        NonFareSelectedIndexChanged = True
        CaricaComboRagioneSociale()
        NonFareSelectedIndexChanged = False

        OmettiDocumentiSaldati.Checked = Converti10(LeggiVarInteger("F_SituazioneCompletaPagamentiDocumenti_OmettiDocumentiSaldati"))

        Griglia.Focus()

    End Sub

    Public Sub CaricaComboRagioneSociale()

        Dim MyCommand As MySqlCommand
        Dim MyDataReader As MySqlDataReader
        Dim Appoggio As String

        MyCommand = New MySqlCommand

        ' Text is saved, cleared, and put back around Items.Clear so that what the user typed
        ' survives the rebuild.
        Appoggio = RagioneSociale.Text
        RagioneSociale.Text = ""
        RagioneSociale.Items.Clear()
        RagioneSociale.Text = Appoggio

        Appoggio = IndiceAnagrafica.Text
        IndiceAnagrafica.Text = ""
        IndiceAnagrafica.Items.Clear()
        IndiceAnagrafica.Text = Appoggio

        ' Both lists get the same blank first entry and are then filled from the same rows, so
        ' position n in RagioneSociale matches position n in IndiceAnagrafica;
        ' RagioneSociale_SelectedIndexChanged depends on this.
        RagioneSociale.Items.Add("")
        IndiceAnagrafica.Items.Add("")

        g_Comando = " select Indice, RagioneSociale from TabellaAnagrafiche where Indice > 0 "

        ' Ingresso keeps only suppliers and Uscita only customers; with neither option checked,
        ' every record with Indice above zero is listed.
        If SoloDocumentiInIngresso.Checked = True Then
            g_Comando = g_Comando + " and Fornitore = 1 "
        End If

        If SoloDocumentiInUscita.Checked = True Then
            g_Comando = g_Comando + " and Cliente = 1 "
        End If

        g_Comando = g_Comando + "ORDER by RagioneSociale"

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        MyDataReader = MyCommand.ExecuteReader()

        If MyDataReader.HasRows Then

            Do While MyDataReader.Read()

                IndiceAnagrafica.Items.Add(MyDataReader.Item("Indice"))
                RagioneSociale.Items.Add(MyDataReader.Item("RagioneSociale"))

            Loop

        End If

        MyDataReader.Close()

    End Sub

    Public Sub CaricaDatiAnagrafica()

        Dim MyCommand As MySqlCommand
        Dim MyDataReader As MySqlDataReader

        MyCommand = New MySqlCommand

        ' Val turns an empty or non-numeric index into 0; if the query finds no row,
        ' CodiceRagioneSociale keeps its previous text, which is why the caller clears it for
        ' index 0.
        g_Comando = " select Codice from TabellaAnagrafiche where indice = " & Val(IndiceAnagrafica.Text) & " "

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        MyDataReader = MyCommand.ExecuteReader()

        If MyDataReader.HasRows Then

            MyDataReader.Read()

            CodiceRagioneSociale.Text = MyDataReader.Item("Codice")

        End If

        MyDataReader.Close()

    End Sub

    Public Sub CaricaDocumenti()

        ' With Resume Next, any database or reader error is skipped silently and the combos keep
        ' whatever entries were added before it.
        On Error Resume Next

        Dim MyCommand As MySqlCommand
        Dim MyDataReader As MySqlDataReader
        Dim Appoggio As String

        MyCommand = New MySqlCommand

        Appoggio = CodiceDocumento.Text
        CodiceDocumento.Text = ""
        CodiceDocumento.Items.Clear()
        CodiceDocumento.Text = Appoggio

        ' Doc holds "TipoDocumento  (Codice)" in the same order as CodiceDocumento; unlike
        ' CodiceDocumento, its text is not kept across the reload.
        Doc.Text = ""
        Doc.Items.Clear()

        CodiceDocumento.Items.Add("")
        Doc.Items.Add("")

        ' Only document codes whose parameters set CreaCredito or CreaDebito are listed, one row
        ' per code; MIN picks one value from each group, and the list follows the Ordinamento
        ' value.
        g_Comando = "Select MIN(CodiceDocumento) as CodiceDocumento, MIN(TipoDocumento) as TipoDocumento, MIN(Ordinamento) as Ordinamento " & _
                   "FROM (TabellaDocumenti INNER JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento) INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento " & _
                   "Where TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1 " & _
                   "GROUP BY CodiceDocumento " & _
                   "ORDER BY MIN(Ordinamento)"

        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        MyDataReader = MyCommand.ExecuteReader()

        If MyDataReader.HasRows Then

            Do While MyDataReader.Read()

                CodiceDocumento.Items.Add(MyDataReader.Item("CodiceDocumento"))
                Doc.Items.Add(MyDataReader.Item("TipoDocumento") & "  (" & MyDataReader.Item("CodiceDocumento") & ")")

            Loop

        End If

        MyDataReader.Close()

        On Error GoTo 0

    End Sub

    Public Sub CaricaAgenti()

        On Error Resume Next

        Dim i As Integer
        Dim Appoggio As String

        Appoggio = Agente.Text
        Agente.Text = ""
        Agente.Items.Clear()
        Agente.Text = Appoggio

        Appoggio = CodiceAgente.Text
        CodiceAgente.Text = ""
        CodiceAgente.Items.Clear()
        CodiceAgente.Text = Appoggio

        CodiceAgente.Items.Add("")
        Agente.Items.Add("")
        ' Agents come from TabellaAgenti in the shared in-memory DataSet, not from the database;
        ' if that table is missing, Resume Next leaves only the blank entries.
        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Count - 1
            CodiceAgente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(i).Item("Codice"))
            Agente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(i).Item("Agente"))
        Next

        On Error GoTo 0

    End Sub

    Public Sub CaricaDatasetPagamentiScadenze()

        Dim MyCommand As MySqlCommand
        Dim MyReader As MySqlDataReader

        MyCommand = New MySqlCommand

        ' Rows and columns are both cleared and the schema is added again, so each call starts
        ' from an empty table with these five typed columns.
        DataTableTabellaPagamentiScadenze.Rows.Clear()
        DataTableTabellaPagamentiScadenze.Columns.Clear()
        DataTableTabellaPagamentiScadenze.TableName = "TabellaPagamentiScadenze"

        DataTableTabellaPagamentiScadenze.Columns.Add("Indice", Type.GetType("System.Int64"))
        DataTableTabellaPagamentiScadenze.Columns.Add("IndiceAssociatoScadenza", Type.GetType("System.Int64"))
        DataTableTabellaPagamentiScadenze.Columns.Add("DataPagamento", Type.GetType("System.DateTime"))
        DataTableTabellaPagamentiScadenze.Columns.Add("DescrizionePagamento", Type.GetType("System.String"))
        DataTableTabellaPagamentiScadenze.Columns.Add("ImportoPagamento", Type.GetType("System.Decimal"))

        Dim sel As String
        ' Temporary records and records marked for deletion are excluded, and rows are read in
        ' payment date order.
        sel = "Select * FROM TabellaPagamentiScadenza where RecordTemporaneo <> 1 and RecordDaCancellare <> 1 ORDER BY DataPagamento "

        MyCommand.CommandText = sel
        MyCommand.Connection = ConnessioneDB

        MyReader = MyCommand.ExecuteReader()

        If MyReader.HasRows Then

            Do While MyReader.Read

                ' Values go in by position and must follow the column order above; DateValue keeps
                ' only the date part of DataPagamento.
                DataTableTabellaPagamentiScadenze.Rows.Add(New Object() {MyReader.Item("Indice"), MyReader.Item("IndiceAssociatoScadenza"), DateValue(MyReader.Item("DataPagamento")), MyReader.Item("DescrizionePagamento"), MyReader.Item("ImportoPagamento")})

            Loop

        End If

        MyReader.Close()

    End Sub

    Private Sub RagioneSociale_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RagioneSociale.KeyUp

        ' Emptying the name allows a new query, since the counterparty filter no longer applies.
        If RagioneSociale.Text = "" Then
            VisualizzaSituazione.Enabled = True
        End If

    End Sub

    Private Sub RagioneSociale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged

        ' questo lo fa sia se è stato selezionato un elemento utilizzando le freccette tastiera della combo
        ' sia se è stato selezionato un elemento con il mouse

        On Error Resume Next

        If NonFareSelectedIndexChanged = True Then
            Exit Sub
        End If

        ' SelectedIndex is used as a position in IndiceAnagrafica, which works only because both
        ' lists are filled in the same order; with Resume Next, a selection of -1 is skipped.
        IndiceAnagrafica.Text = IndiceAnagrafica.Items.Item(RagioneSociale.SelectedIndex)

        CaricaDatiAnagrafica()

        ' Index 0 (the blank entry) finds no row, so the code from an earlier selection is cleared
        ' here.
        If Val(IndiceAnagrafica.Text) = 0 Then
            CodiceRagioneSociale.Text = ""
        End If

        VisualizzaSituazione.Enabled = True

        On Error GoTo 0

    End Sub

    Private Sub RagioneSociale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RagioneSociale.KeyPress

        Dim AsciCode As Short

        AsciCode = Asc(e.KeyChar)

        ' Any key other than the one whose code equals this constant clears the stored index and
        ' code, so hand-typed text no longer points to the previously selected counterparty.
        If AsciCode <> NumeroColonnaTabellaDocumentiCodicePagamento Then
            IndiceAnagrafica.Text = ""
            CodiceRagioneSociale.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Changing the direction filter changes the counterparty list, so the current selection is
    ''' dropped before the combo is rebuilt.
    ''' </summary>
    Private Sub Tutti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tutti.MouseUp

        ColoraCheck()

        NonFareSelectedIndexChanged = True
        IndiceAnagrafica.Text = ""
        CodiceRagioneSociale.Text = ""
        RagioneSociale.Text = ""
        CaricaComboRagioneSociale()
        NonFareSelectedIndexChanged = False

        VisualizzaSituazione.Enabled = True

        Griglia.Focus()

    End Sub

    Private Sub SoloDocumentiInIngresso_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloDocumentiInIngresso.MouseUp

        ColoraCheck()

        NonFareSelectedIndexChanged = True
        IndiceAnagrafica.Text = ""
        CodiceRagioneSociale.Text = ""
        RagioneSociale.Text = ""
        CaricaComboRagioneSociale()
        NonFareSelectedIndexChanged = False

        VisualizzaSituazione.Enabled = True

        Griglia.Focus()

    End Sub

    Private Sub SoloDocumentiInUscita_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloDocumentiInUscita.MouseUp

        ColoraCheck()

        NonFareSelectedIndexChanged = True
        IndiceAnagrafica.Text = ""
        CodiceRagioneSociale.Text = ""
        RagioneSociale.Text = ""
        CaricaComboRagioneSociale()
        NonFareSelectedIndexChanged = False

        VisualizzaSituazione.Enabled = True

        Griglia.Focus()

    End Sub

    Public Sub ColoraCheck()
        Dim UnColore As Color
        ' The checked option gets the highlight colour and the other two DimGray; if no option is
        ' checked, the colours are left as they were.
        If Tutti.Checked = True Then
            UnColore = System.Drawing.Color.FromArgb(192, 64, 0)
            Tutti.ForeColor = UnColore
            SoloDocumentiInIngresso.ForeColor = Color.DimGray
            SoloDocumentiInUscita.ForeColor = Color.DimGray
        End If

        If SoloDocumentiInIngresso.Checked = True Then
            UnColore = System.Drawing.Color.FromArgb(192, 64, 0)
            Tutti.ForeColor = Color.DimGray
            SoloDocumentiInIngresso.ForeColor = UnColore
            SoloDocumentiInUscita.ForeColor = Color.DimGray
        End If

        If SoloDocumentiInUscita.Checked = True Then
            UnColore = System.Drawing.Color.FromArgb(192, 64, 0)
            Tutti.ForeColor = Color.DimGray
            SoloDocumentiInIngresso.ForeColor = Color.DimGray
            SoloDocumentiInUscita.ForeColor = UnColore
        End If

    End Sub

    Public Sub Aggiorna()

        ' Returns while Load is setting default values.
        If NonLanciareAggiorna = True Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Griglia.Visible = False

        ' The caption matches the direction filter and is set before the grid is rebuilt.
        If Tutti.Checked = True Then
            Label19.Text = "Cliente / Fornitore"
        End If

        If SoloDocumentiInIngresso.Checked = True Then
            Label19.Text = "Fornitore"
        End If

        If SoloDocumentiInUscita.Checked = True Then
            Label19.Text = "Cliente"
        End If

        ' The four totals are set to zero before the rebuild; the values displayed at the end are
        ' those they hold after the grid steps below.
        TotaleAvereTMP = 0

        TotaleDareTMP = 0

        TotaleAvereSaldatoTMP = 0

        TotaleDareSaldatoTMP = 0

        ' Order matters: the payments table is filled first, then the temporary grid, then the
        ' grid is sized, then filled; DoEvents between the steps lets the window repaint while the
        ' grid is hidden.
        CaricaDatasetPagamentiScadenze()

        AggiornaGrigliaTemp()

        System.Windows.Forms.Application.DoEvents()

        DimensionaGriglia()

        System.Windows.Forms.Application.DoEvents()

        CompilaGriglia()

        System.Windows.Forms.Application.DoEvents()

        Griglia.Visible = True

        Me.Cursor = Cursors.Default

        TotaleAvere.Text = FormatNumber(TotaleAvereTMP, g_DecimaliValuta) & " €"

        TotaleDare.Text = FormatNumber(TotaleDareTMP, g_DecimaliValuta) & " €"

        SaldatoAvere.Text = FormatNumber(TotaleAvereSaldatoTMP, g_DecimaliValuta) & " €"

        SaldatoDare.Text = FormatNumber(TotaleDareSaldatoTMP, g_DecimaliValuta) & " €"

        ' The amount still to settle is the total minus the settled part; an Avere total of 1000
        ' with 400 settled shows 600, formatted to g_DecimaliValuta decimals.
        DaSaldareAvere.Text = FormatNumber(TotaleAvereTMP - TotaleAvereSaldatoTMP, g_DecimaliValuta) & " €"

        DaSaldareDare.Text = FormatNumber(TotaleDareTMP - TotaleDareSaldatoTMP, g_DecimaliValuta) & " €"

        ' Disabled until a filter change enables it again, so the same view is not rebuilt without
        ' a change.
        VisualizzaSituazione.Enabled = False

    End Sub

End Class
