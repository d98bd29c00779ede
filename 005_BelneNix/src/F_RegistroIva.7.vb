Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class F_RegistroIva
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Balance of the period before the surcharge, as left by Calcola: positive is VAT to pay,
    ''' negative is VAT in credit. The two "Riporta ..." buttons carry this amount.
    ''' </summary>
    Private SaldoPeriodoTMP As Double

    ''' <summary>
    ''' Rebuilds the ten columns of Griglia. The Inserisci* loaders write cells by these positions:
    ''' 0 image, 1 document index (hidden), 2 description, 3 total, 4 VAT, 5 VAT share, 6 share %,
    ''' 7 VAT on sales (debit), 8 VAT on purchases (credit), 9 row type (hidden).
    ''' </summary>
    Public Sub DimensionaGriglia()
        ' A bound grid rejects RowCount and ColumnCount, so the data source is cleared first.
        Griglia.DataSource = Nothing

        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0

        Griglia.Refresh()
        Griglia.AutoGenerateColumns = False

        ' Document rows leave cell 0 empty and so show the column image, the "open document"
        ' button; heading and payment rows put ImmagineBianca there.
        Dim ColonnaApriDoc As New DataGridViewImageColumn
        ColonnaApriDoc.Image = ImmagineApriDoc.Image
        ColonnaApriDoc.DataPropertyName = ""
        ColonnaApriDoc.HeaderText = ""
        ColonnaApriDoc.Name = ""
        ColonnaApriDoc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaApriDoc.Width = 30

        Dim ColonnaIndiceDocumento As New DataGridViewTextBoxColumn
        ColonnaIndiceDocumento.HeaderText = "IndiceDocumento"
        ColonnaIndiceDocumento.Width = 100

        Dim ColonnaDescrizione As New DataGridViewTextBoxColumn
        ColonnaDescrizione.HeaderText = "Descrizione"
        ColonnaDescrizione.Width = 400
        ColonnaDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColonnaTotale As New DataGridViewTextBoxColumn
        ColonnaTotale.HeaderText = "Totale"
        ColonnaTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaTotale.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaTotale.Width = 90

        Dim ColonnaIva As New DataGridViewTextBoxColumn
        ColonnaIva.HeaderText = "Iva"
        ColonnaIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaIva.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaIva.Width = 90

        Dim ColonnaQuotaIva As New DataGridViewTextBoxColumn
        ColonnaQuotaIva.HeaderText = "Quota iva"
        ColonnaQuotaIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaQuotaIva.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaQuotaIva.Width = 90

        Dim ColonnaPercentuale As New DataGridViewTextBoxColumn
        ColonnaPercentuale.HeaderText = "%"
        ColonnaPercentuale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaPercentuale.Width = 70

        Dim ColonnaIvaADebito As New DataGridViewTextBoxColumn
        ColonnaIvaADebito.HeaderText = "Iva a debito"
        ColonnaIvaADebito.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaIvaADebito.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaIvaADebito.DefaultCellStyle.ForeColor = Color.FromArgb(192, 0, 0)
        ColonnaIvaADebito.Width = 100

        Dim ColonnaIvaACredito As New DataGridViewTextBoxColumn
        ColonnaIvaACredito.HeaderText = "Iva a credito"
        ColonnaIvaACredito.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaIvaACredito.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaIvaACredito.DefaultCellStyle.ForeColor = Color.Green
        ColonnaIvaACredito.Width = 100

        Dim ColonnaTipo As New DataGridViewTextBoxColumn
        ColonnaTipo.HeaderText = "Tipo"
        ColonnaTipo.Width = 100

        Griglia.Columns.Insert(0, ColonnaApriDoc)
        Griglia.Columns.Insert(1, ColonnaIndiceDocumento)
        Griglia.Columns.Insert(2, ColonnaDescrizione)
        Griglia.Columns.Insert(3, ColonnaTotale)
        Griglia.Columns.Insert(4, ColonnaIva)
        Griglia.Columns.Insert(5, ColonnaQuotaIva)
        Griglia.Columns.Insert(6, ColonnaPercentuale)
        Griglia.Columns.Insert(7, ColonnaIvaADebito)
        Griglia.Columns.Insert(8, ColonnaIvaACredito)
        Griglia.Columns.Insert(9, ColonnaTipo)

        Griglia.Columns(1).Visible = False
        Griglia.Columns(9).Visible = False

        ' The rows belong under their section headings, so sorting is off.
        For Colonna = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(Colonna).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    ''' <summary>
    ''' Adds the purchase documents of the selected period under one heading, as InserisciVendite
    ''' does for sales. Any Tipo other than "Immediata" is treated as deferred VAT.
    ''' </summary>
    Public Sub InserisciAcquisti(ByVal Tipo As String)

        Dim Comando As New MySqlCommand

        If Tipo = "Immediata" Then
            g_Comando = "Select * FROM TabellaLiquidazioneIva where IvaACredito IS NOT NULL and Tipo = 'Acquisto' and EsigibilitaIva = 'Immediata' and TipoMovimento = 'Documento' " & QueryGenerale()
        Else
            g_Comando = "Select * FROM TabellaLiquidazioneIva where IvaACredito IS NOT NULL and Tipo = 'Acquisto' and EsigibilitaIva = 'Differita' and TipoMovimento = 'Documento' " & QueryGenerale()
        End If

        If OrdinamentoDecrescente.Checked = True Then
            g_Comando = g_Comando & " ORDER BY DataLiquidazioneIva DESC, Numero DESC "
        Else
            g_Comando = g_Comando & " ORDER BY DataLiquidazioneIva, Numero "
        End If

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Dim Data As MySqlDataReader
        Data = Comando.ExecuteReader

        Dim AcquistoDettaglio As String
        Dim IvaACredito As String

        If Data.HasRows Then

            Griglia.Rows.Add()

            If Tipo = "Immediata" Then
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "« Acquisti con iva ad esigibilità immediata »"
            Else
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "« Acquisti con iva ad esigibilità differita »"
            End If
            Griglia.Item(2, Griglia.RowCount - 1).Style.ForeColor = Color.DimGray
            Griglia.Item(2, Griglia.RowCount - 1).Style.Font = New Font("Arial", 8, FontStyle.Bold Or FontStyle.Italic)
            ' Height 30 is what PreparaStampa uses to print this row in bold.
            Griglia.Rows(Griglia.RowCount - 1).Height = 30
            Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image

            Do While Data.Read

                ' For purchases Documento, Numero and Data are the supplier's references, and
                ' RiferimentoInterno is the internal document (code, number and date).
                If Data.Item("SplitPayment") = 1 Then
                    AcquistoDettaglio = Data.Item("Documento") & " n° " & Data.Item("Numero") & " " & Data.Item("Serie") & " del " & Data.Item("Data") & " (" & Chr(34) & "Split Payment" & Chr(34) & ")  -  " & Data.Item("Cliente")
                Else
                    AcquistoDettaglio = Data.Item("Documento") & " n° " & Data.Item("Numero") & " " & Data.Item("Serie") & " del " & Data.Item("Data") & "  -  " & Data.Item("Cliente")
                End If
                If Not IsDBNull(Data.Item("RiferimentoInterno")) Then
                    If Data.Item("RiferimentoInterno") <> "" Then AcquistoDettaglio = AcquistoDettaglio & "  (" & Data.Item("RiferimentoInterno") & ")"
                End If

                IvaACredito = FormatNumber(Data.Item("IvaACredito"), g_DecimaliValuta,,,)

                ' Immediate VAT counts toward the period credit at once. Deferred VAT is only
                ' recorded in g_IvaAcquistiRegistrate and reaches the credit through
                ' InserisciAcquistiPagati, when it is paid.
                If Tipo = "Immediata" Then
                    TotaleACreditoTMP = TotaleACreditoTMP + Data.Item("IvaACredito")
                    TotaleAcquistiTMP = TotaleAcquistiTMP + Data.Item("IvaACredito")
                Else
                    g_IvaAcquistiRegistrate = g_IvaAcquistiRegistrate + Data.Item("IvaACredito")
                End If

                Griglia.Rows.Add()

                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = Data.Item("IndiceDocumento")
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = AcquistoDettaglio
                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = FormatNumber(Data.Item("Totale"), g_DecimaliValuta,,,)
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = FormatNumber(Data.Item("Iva"), g_DecimaliValuta,,,)
                Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = IvaACredito

                If Tipo = "Immediata" Then
                    If ConvertiInNumeroPerDB(IvaACredito) = 0 Then
                        Griglia.Item(8, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray
                    End If
                Else
                    ' Greyed: listed but not added to this period's credit.
                    Griglia.Item(8, Griglia.RowCount - 1).Style.Font = New Font("Arial", 8, FontStyle.Bold)
                    Griglia.Item(8, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray
                End If

                Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = "Acquisto"

            Loop

        End If

        Data.Close()

    End Sub

    ''' <summary>
    ''' Loads the advance, the balances carried from the previous period and the surcharge of the
    ''' selected month or quarter from TabellaRiepilogoIva (the rows kept by F_RiepilogoIva). A
    ''' period without rows gives zero; yearly mode loads nothing.
    ''' </summary>
    Public Sub CaricaRiepilogoIva()

        Dim Acconto As Double = 0
        Dim SaldoADebito As Double = 0
        Dim SaldoACredito As Double = 0
        Dim PercentualeMaggiorazione As Double = 0

        If Annuale.Checked = False Then

            Dim Comando As New MySqlCommand

            g_Comando = "Select * FROM TabellaRiepilogoIva where Anno = @Anno "
            If Mensile.Checked = True Then
                g_Comando = g_Comando & " and Mensile = 1 and Mese = @Periodo "
            Else
                g_Comando = g_Comando & " and Trimestrale = 1 and Trimestre = @Periodo "
            End If

            Comando.CommandText = g_Comando
            Comando.Parameters.AddWithValue("@Anno", Anno.Text)
            If Mensile.Checked = True Then
                Comando.Parameters.AddWithValue("@Periodo", Mese.Text)
            Else
                Comando.Parameters.AddWithValue("@Periodo", Trimestre.Text)
            End If
            Comando.Connection = ConnessioneDB

            Dim Lettore As MySqlDataReader
            Lettore = Comando.ExecuteReader

            ' More rows for the same period add up; the surcharge is the highest one entered.
            Do While Lettore.Read
                If Not IsDBNull(Lettore.Item("AccontoGiaVersato")) Then Acconto = Acconto + Lettore.Item("AccontoGiaVersato")
                If Not IsDBNull(Lettore.Item("SaldoPrecedenteADebito")) Then SaldoADebito = SaldoADebito + Lettore.Item("SaldoPrecedenteADebito")
                If Not IsDBNull(Lettore.Item("SaldoPrecedenteACredito")) Then SaldoACredito = SaldoACredito + Lettore.Item("SaldoPrecedenteACredito")
                If Not IsDBNull(Lettore.Item("Maggiorazione")) Then
                    If Lettore.Item("Maggiorazione") > PercentualeMaggiorazione Then PercentualeMaggiorazione = Lettore.Item("Maggiorazione")
                End If
            Loop

            Lettore.Close()
            Comando.Dispose()

        End If

        AccontoGiaVersato.Text = FormatNumber(Acconto, g_DecimaliValuta) & " €"
        SaldoPrecedenteADebito.Text = FormatNumber(SaldoADebito, g_DecimaliValuta) & " €"
        SaldoPrecedenteACredito.Text = FormatNumber(SaldoACredito, g_DecimaliValuta) & " €"
        ' An empty surcharge keeps its line off the printed liquidation.
        If PercentualeMaggiorazione <> 0 Then
            Maggiorazione.Text = PercentualeMaggiorazione
        Else
            Maggiorazione.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Liquidation of the period: VAT on sales minus VAT on purchases, plus the debit and minus the
    ''' credit carried from the previous period, minus the advance already paid. An amount to pay
    ''' is raised by the surcharge percentage. Fills the labels read by StampaLiquidazioneIva, shows
    ''' the matching "Riporta ..." button (not in yearly mode) and refreshes the totals grid.
    ''' </summary>
    Public Sub Calcola()

        ' The yearly view has no advance, carried balances or surcharge.
        If Annuale.Checked = True Then Maggiorazione.Text = ""

        IvaADebito.Text = FormatNumber(TotaleADebitoTMP, g_DecimaliValuta) & " €"
        IvaACredito.Text = FormatNumber(TotaleACreditoTMP, g_DecimaliValuta) & " €"

        SaldoPeriodoTMP = TotaleADebitoTMP - TotaleACreditoTMP + ConvertiInNumero(SaldoPrecedenteADebito.Text) - ConvertiInNumero(SaldoPrecedenteACredito.Text) - ConvertiInNumero(AccontoGiaVersato.Text)
        SaldoPeriodoTMP = Math.Round(SaldoPeriodoTMP, g_DecimaliValuta)

        Dim IvaDaVersare As Double = SaldoPeriodoTMP
        If IvaDaVersare > 0 And ConvertiInNumero(Maggiorazione.Text) <> 0 Then
            IvaDaVersare = IvaDaVersare + Math.Round(IvaDaVersare * ConvertiInNumero(Maggiorazione.Text) / 100, g_DecimaliValuta)
        End If

        RiportaDebitoInPeriodoSuccessivo.Visible = False
        RiportaCreditoInPeriodoSuccessivo.Visible = False

        If IvaDaVersare >= 0 Then
            GroupBoxCalcoli.Text = "Iva da versare"
            IvaDaVersareADebito.Text = FormatNumber(IvaDaVersare, g_DecimaliValuta) & " €"
            IvaDaVersareACredito.Text = "..."
            If IvaDaVersare > 0 And Annuale.Checked = False Then RiportaDebitoInPeriodoSuccessivo.Visible = True
        Else
            GroupBoxCalcoli.Text = "Iva a credito"
            IvaDaVersareADebito.Text = "..."
            IvaDaVersareACredito.Text = FormatNumber(-IvaDaVersare, g_DecimaliValuta) & " €"
            If Annuale.Checked = False Then RiportaCreditoInPeriodoSuccessivo.Visible = True
        End If
        LabelCalcoli.Text = GroupBoxCalcoli.Text

        AggiornaGrigliaRiepilogo()

    End Sub

    ''' <summary>
    ''' Writes columns 2 to 8 of every grid row as one semicolon-separated line, the same columns
    ''' as EsportaExcel.
    ''' </summary>
    Public Sub EsportaTXT()
        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_LiquidazioneIva"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim NomeFileTesto As String
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            NomeFileTesto = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' The writer appends, so an existing file is deleted first.
        If File.Exists(NomeFileTesto) = True Then
            File.Delete(NomeFileTesto)
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim objWriter As New StreamWriter(NomeFileTesto, True)

        For Riga = 0 To Griglia.RowCount - 1
            objWriter.WriteLine(Griglia.Rows(Riga).Cells(2).FormattedValue & ";" & Griglia.Rows(Riga).Cells(3).FormattedValue & ";" & Griglia.Rows(Riga).Cells(4).FormattedValue & ";" & Griglia.Rows(Riga).Cells(5).FormattedValue & ";" & Griglia.Rows(Riga).Cells(6).FormattedValue & ";" & Griglia.Rows(Riga).Cells(7).FormattedValue & ";" & Griglia.Rows(Riga).Cells(8).FormattedValue & ";")
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        objWriter.Close()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
    End Sub

    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        ' The timer runs only once per export.
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    Private Sub RiportaDebitoInPeriodoSuccessivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiportaDebitoInPeriodoSuccessivo.Click
        RiportaNelPeriodoSuccessivo("SaldoPrecedenteADebito", SaldoPeriodoTMP)
    End Sub

    Private Sub RiportaCreditoInPeriodoSuccessivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiportaCreditoInPeriodoSuccessivo.Click
        RiportaNelPeriodoSuccessivo("SaldoPrecedenteACredito", -SaldoPeriodoTMP)
    End Sub

    ''' <summary>
    ''' Writes Importo as the balance carried into the month or quarter after the selected one
    ''' (December and the 4th quarter go to the next year): the row of that period in
    ''' TabellaRiepilogoIva is updated, or a new one is inserted as F_RiepilogoIva does.
    ''' </summary>
    Sub RiportaNelPeriodoSuccessivo(ByVal Campo As String, ByVal Importo As Double)

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim TipoSuccessivo As String
        Dim MeseSuccessivo As String = ""
        Dim TrimestreSuccessivo As String = ""
        Dim AnnoSuccessivo As Integer = Val(Anno.Text)
        Dim Periodo As String

        If Mensile.Checked = True Then
            TipoSuccessivo = "Mensile"
            Dim NumeroMese As Integer = ConvertiMeseInNumero(Mese.Text) + 1
            If NumeroMese > 12 Then NumeroMese = 1 : AnnoSuccessivo = AnnoSuccessivo + 1
            MeseSuccessivo = ConvertiMeseInStringa(NumeroMese)
            Periodo = MeseSuccessivo & " " & AnnoSuccessivo
        Else
            TipoSuccessivo = "Trimestrale"
            Dim NumeroTrimestre As Integer = Val(Trimestre.Text) + 1
            If NumeroTrimestre > 4 Then NumeroTrimestre = 1 : AnnoSuccessivo = AnnoSuccessivo + 1
            TrimestreSuccessivo = NumeroTrimestre & "° Trimestre"
            Periodo = TrimestreSuccessivo & " " & AnnoSuccessivo
        End If

        If Campo = "SaldoPrecedenteADebito" Then
            If MsgBox("Riportare l'iva a debito di " & FormatNumber(Importo, g_DecimaliValuta) & " € nel periodo successivo (" & Periodo & ")?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Else
            If MsgBox("Riportare l'iva a credito di " & FormatNumber(Importo, g_DecimaliValuta) & " € nel periodo successivo (" & Periodo & ")?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        Dim ComandoSQL As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim IndiceRiga As Long = 0

        g_Comando = "Select Indice FROM TabellaRiepilogoIva where Anno = @Anno "
        If TipoSuccessivo = "Mensile" Then
            g_Comando = g_Comando & " and Mensile = 1 and Mese = @Mese "
        Else
            g_Comando = g_Comando & " and Trimestrale = 1 and Trimestre = @Trimestre "
        End If
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Parameters.AddWithValue("@Anno", CStr(AnnoSuccessivo))
        ComandoSQL.Parameters.AddWithValue("@Mese", MeseSuccessivo)
        ComandoSQL.Parameters.AddWithValue("@Trimestre", TrimestreSuccessivo)
        ComandoSQL.Connection = ConnessioneDB
        Lettore = ComandoSQL.ExecuteReader()
        If Lettore.Read Then IndiceRiga = Lettore.Item("Indice")
        Lettore.Close()

        If IndiceRiga <> 0 Then
            g_Comando = "UPDATE TabellaRiepilogoIva SET " & Campo & " = " & Str(Importo) & " WHERE Indice = " & IndiceRiga & " "
        Else
            ' The new period keeps the surcharge of this one.
            g_Comando = "INSERT INTO TabellaRiepilogoIva (Mensile, Trimestrale, Mese, Trimestre, Anno, AccontoGiaVersato, SaldoPrecedenteADebito, Maggiorazione, SaldoPrecedenteACredito, Tipo)"
            g_Comando = g_Comando & "VALUES ("
            If TipoSuccessivo = "Mensile" Then
                g_Comando = g_Comando & "1, 0, "
            Else
                g_Comando = g_Comando & "0, 1, "
            End If
            g_Comando = g_Comando & "@Mese, @Trimestre, @Anno, 0, "
            If Campo = "SaldoPrecedenteADebito" Then
                g_Comando = g_Comando & Str(Importo) & ", " & Str(Format(ConvertiInNumero(Maggiorazione.Text), "0")) & ", 0, "
            Else
                g_Comando = g_Comando & "0, " & Str(Format(ConvertiInNumero(Maggiorazione.Text), "0")) & ", " & Str(Importo) & ", "
            End If
            g_Comando = g_Comando & "@Tipo)"
        End If

        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Parameters.Clear()
        ComandoSQL.Parameters.AddWithValue("@Mese", MeseSuccessivo)
        ComandoSQL.Parameters.AddWithValue("@Trimestre", TrimestreSuccessivo)
        ComandoSQL.Parameters.AddWithValue("@Anno", CStr(AnnoSuccessivo))
        ComandoSQL.Parameters.AddWithValue("@Tipo", TipoSuccessivo)
        ComandoSQL.Connection = ConnessioneDB
        ComandoSQL.ExecuteNonQuery()
        ComandoSQL.Dispose()

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Riporto iva nel periodo successivo (" & TipoSuccessivo & " - " & Periodo & " - " & Campo & " " & FormatNumber(Importo, g_DecimaliValuta) & ")", False)
        End If

        F_MsgBox.ShowDialog()

    End Sub

    ''' <summary>
    ''' A click on the image of a document row opens that document, as in
    ''' F_SituazioneCompletaPagamentiDocumenti. Heading and payment rows carry no index.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click

        On Error Resume Next

        If Griglia.CurrentCellAddress.X <> 0 Then Exit Sub
        If Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue) = 0 Then Exit Sub

        ' F_Documenti reads g_IndiceDocumento while it loads; Show is modeless, so it is reset
        ' right after.
        g_IndiceDocumento = Val(Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue)

        If MsgBox("Aprire il documento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            F_Documenti.Close()
            F_Documenti.Show()
            Me.Cursor = Cursors.Default
        End If

        g_IndiceDocumento = 0

        On Error GoTo 0

    End Sub

End Class
