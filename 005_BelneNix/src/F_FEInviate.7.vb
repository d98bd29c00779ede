' Builds the list of sent-invoice records in two steps that must run in this order.
' AggiornaGrigliaTemp queries TabellaFEInviate through OLE DB (ConnessioneDBFE) with positional
' parameters and binds the result to GrigliaTemp in 17 columns. CompilaGriglia then copies each
' GrigliaTemp row into the display grid Griglia, reading cells by index and composing the party
' and document texts. The column order in the Campi array is therefore a contract between the two
' methods. CompilaGriglia adds rows to whatever Griglia already holds and reports its progress on
' ProgressBarMenu.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class F_FEInviate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the current user's rows of TabellaFEInviate into GrigliaTemp, filtered by the date range
    ''' on DataSdi (DataInvio) or DataDocumento (DataFattura), by the checked outcomes, by the format
    ''' and by the document number.
    ''' </summary>
    Public Sub AggiornaGrigliaTemp()

        ' Clearing DataSource and ColumnCount removes the columns of the previous run before new
        ' ones are inserted; with automatic generation off, only the Campi columns appear.
        GrigliaTemp.DataSource = Nothing
        GrigliaTemp.RowCount = 1
        GrigliaTemp.CurrentCell = Nothing
        GrigliaTemp.ColumnCount = 0
        GrigliaTemp.Refresh()
        GrigliaTemp.AutoGenerateColumns = False

        ' The database file must exist at g_PercorsoDBFE; otherwise the user is told to optimise
        ' the database and the form is closed.
        If Not File.Exists(g_PercorsoDBFE) = True Then
            MsgBox("Errore imprevisto! Si consiglia di chiudere BelneNix ed eseguire un'ottimizzazione del database.", MsgBoxStyle.Exclamation)
            Me.Close()
        End If

        Dim Parametri As New List(Of OleDbParameter)
        ' OLE DB binds ? placeholders by position, so every Parametri.Add runs in the order its ?
        ' is appended to Condizione.
        Dim Condizione As String = "Select * From TabellaFEInviate WHERE CodiceUtente2C = ? "
        ' The first placeholder is always the user filter, taken from g_CodiceClientezalvoVo.
        Parametri.Add(New OleDbParameter("CodiceUtente2C", g_CodiceClientezalvoVo))

        ' "Tutti" shows every outcome; otherwise only the checked ones (Scartata covers both the SdI
        ' rejection and the refusal by the public administration).
        If TuttiEsiti.Checked = False Then
            Dim Esiti As New List(Of String)
            If InAttesaDiEsito.Checked Then Esiti.Add("NONE")
            If Accettata.Checked Then Esiti.Add("NE_ACCETTAZIONE")
            If Consegnata.Checked Then Esiti.Add("RC")
            If Scartata.Checked Then
                Esiti.Add("NS")
                Esiti.Add("NE_RIFIUTO")
            End If
            If MancataConsegna.Checked Then Esiti.Add("MC")
            If DecorrenzaTermini.Checked Then Esiti.Add("DT")
            ' When Tutti is unchecked but no outcome is checked, Esiti is empty and no outcome
            ' filter is added, so every outcome shows. Example: Consegnata and Scartata checked
            ' gives " and (Esito = ? or Esito = ? or Esito = ?) " with RC, NS and NE_RIFIUTO bound
            ' in that order.
            If Esiti.Count > 0 Then
                Condizione &= " and (Esito = ?"
                Parametri.Add(New OleDbParameter("Esito", Esiti(0)))
                For I As Integer = 1 To Esiti.Count - 1
                    Condizione &= " or Esito = ?"
                    Parametri.Add(New OleDbParameter("Esito", Esiti(I)))
                Next
                Condizione &= ") "
            End If
        End If

        ' An empty format box adds no filter.
        If Formato.Text <> "" Then
            Condizione &= " and FormatoTrasmissione = ? "
            Parametri.Add(New OleDbParameter("FormatoTrasmissione", Formato.Text))
        End If

        ' The number is compared as the XML writes it: number and series together, e.g. "12/A".
        If Trim(NumeroSerie.Text) <> "" Then
            Condizione &= " and NumeroDocumento = ? "
            Parametri.Add(New OleDbParameter("NumeroDocumento", Trim(NumeroSerie.Text)))
        End If

        ' With DataFattura checked the range applies to DataDocumento, and records without a
        ' document date are left out. Otherwise it applies to DataSdi. The three If blocks below
        ' exclude one another, so at most one adds a condition, and none does when neither date is
        ' valid.
        If DataFattura.Checked = True Then
            If FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and DataDocumento >= datevalue( ?) " & " and DataDocumento <= datevalue( ?) " & " and Not isnull(DataDocumento) "
                ' The dates go in as text; datevalue in the query turns each one into a date.
                Parametri.Add(New OleDbParameter("Dal", Dal.Text))
                Parametri.Add(New OleDbParameter("Al", Al.Text))
            End If

            If FunzioniGenerali.IsDateCris(Dal.Text) = True And Not FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and DataDocumento >= datevalue( ?) " & " and Not isnull(DataDocumento) "
                Parametri.Add(New OleDbParameter("Dal", Dal.Text))
            End If

            If Not FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and DataDocumento <= datevalue( ?) " & "and Not isnull(DataDocumento) "
                Parametri.Add(New OleDbParameter("Al", Al.Text))
            End If

            ' The newest document date comes first.
            Condizione &= " ORDER BY DataDocumento DESC "

        Else

            ' DATEVALUE drops the time of DataSdi, so a send at any hour of the Al day is included.
            If FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and datevalue(DataSdi) >= datevalue(?) " & " and datevalue(DataSdi) <= datevalue( ?) "
                Parametri.Add(New OleDbParameter("Dal", Dal.Text))
                Parametri.Add(New OleDbParameter("Al", Al.Text))
            End If

            If FunzioniGenerali.IsDateCris(Dal.Text) = True And Not FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and datevalue(DataSdi) >= datevalue( ?) "
                Parametri.Add(New OleDbParameter("Dal", Dal.Text))
            End If

            If Not FunzioniGenerali.IsDateCris(Dal.Text) = True And FunzioniGenerali.IsDateCris(Al.Text) = True Then
                Condizione &= " and datevalue(DataSdi) <= datevalue( ?) "
                Parametri.Add(New OleDbParameter("Al", Al.Text))
            End If

            ' The most recent send comes first.
            Condizione &= " ORDER BY DataSdi DESC "

        End If

        Try
            ' Creo un comando per prelevare delle informazioni dal database 
            Dim Dati As New DataSet
            Dim Da As New OleDbDataAdapter(Condizione, ConnessioneDBFE)
            ' AddRange keeps the list order, which is the order of the ? placeholders in
            ' Condizione.
            Da.SelectCommand.Parameters.AddRange(Parametri.ToArray())
            Da.Fill(Dati, "TabellaFEInviate")

            ' Columns are bound by DataPropertyName, so this order sets the indices 0 to 16 that
            ' CompilaGriglia reads.
            Dim Campi() As String = {"Indice", "CodiceUtente2C", "IdSdi", "DataSdi", "ProgressivoInvio", "PartitaIva",
                                     "NumeroDocumento", "DataDocumento", "Esito", "TipoDocumento", "Id2CSol",
                                     "FormatoTrasmissione", "MessaggioEsito", "IdEsito", "NomeFileOriginaleFatturaPA",
                                     "CodiceFiscaleDestinatario", "AnagraficaDestinatario"}

            ' Header and name equal the field name, so a column can also be found by that name.
            For I As Integer = 0 To Campi.Length - 1
                Dim Colonna As New DataGridViewTextBoxColumn
                With Colonna
                    .DataPropertyName = Campi(I)
                    .HeaderText = Campi(I)
                    .Name = Campi(I)
                End With
                GrigliaTemp.Columns.Insert(I, Colonna)
            Next

            GrigliaTemp.DataSource = Dati.Tables("TabellaFEInviate").DefaultView
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
        GrigliaTemp.ClearSelection()

    End Sub

    ''' <summary>
    ''' Copies the rows of GrigliaTemp into the 19 columns of Griglia (see DimensionaGriglia).
    ''' </summary>
    Public Sub CompilaGriglia()

        ' The grid is hidden while rows are added, so it repaints once at the end.
        Griglia.Visible = False

        ' The bar moves one step per GrigliaTemp row.
        ProgressBarMenu.Maximum = GrigliaTemp.RowCount
        ProgressBarMenu.Value = 0

        For i As Integer = 0 To GrigliaTemp.RowCount - 1

            Griglia.Rows.Add()

            ' Griglia columns 0 to 4 take Id2CSol, IdSdi, the date part of DataSdi as a short
            ' date, ProgressivoInvio and FormatoTrasmissione.
            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = GrigliaTemp.Rows(i).Cells(10).FormattedValue
            Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = GrigliaTemp.Rows(i).Cells(2).FormattedValue
            Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = FormatDateTime(DateValue(GrigliaTemp.Rows(i).Cells(3).FormattedValue), DateFormat.ShortDate)
            Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = GrigliaTemp.Rows(i).Cells(4).FormattedValue
            Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = GrigliaTemp.Rows(i).Cells(11).FormattedValue

            ' "Name (P.Iva X - C.F. Y)", or only the code that is present.
            Dim RagioneSociale As String = GrigliaTemp.Rows(i).Cells(16).FormattedValue
            RagioneSociale = RagioneSociale & " ("
            If GrigliaTemp.Rows(i).Cells(5).FormattedValue <> "" And GrigliaTemp.Rows(i).Cells(15).FormattedValue <> "" Then
                RagioneSociale = RagioneSociale & "P.Iva " & GrigliaTemp.Rows(i).Cells(5).FormattedValue & " - C.F. " & GrigliaTemp.Rows(i).Cells(15).FormattedValue
            Else
                If GrigliaTemp.Rows(i).Cells(5).FormattedValue <> "" Then
                    RagioneSociale = RagioneSociale & "P.Iva " & GrigliaTemp.Rows(i).Cells(5).FormattedValue
                Else
                    RagioneSociale = RagioneSociale & "C.F. " & GrigliaTemp.Rows(i).Cells(15).FormattedValue
                End If
            End If
            RagioneSociale = RagioneSociale & ")"
            Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = RagioneSociale

            ' Column 6 reads as TipoDocumento, then "n°" and NumeroDocumento, then "del" and the
            ' short DataDocumento; columns 7 and 10 are not written here.
            Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = _
                GrigliaTemp.Rows(i).Cells(9).FormattedValue & " n° " & _
                GrigliaTemp.Rows(i).Cells(6).FormattedValue & " del " & FormatDateTime _
                (DateValue(GrigliaTemp.Rows(i).Cells(7).FormattedValue), DateFormat.ShortDate)

            ' Column 8 holds MessaggioEsito and column 9 holds IdEsito; the outcome test below and
            ' the link style both depend on these two.
            Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = GrigliaTemp.Rows(i).Cells(12).FormattedValue
            Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = GrigliaTemp.Rows(i).Cells(13).FormattedValue

            ' The courtesy copy (column 11) is offered for the same outcomes Griglia_Click accepts.
            Select Case GrigliaTemp.Rows(i).Cells(12).FormattedValue
                Case "Notifica di esito Accettazione.", "Ricevuta di consegna.", "Mancata consegna."
                    Griglia.Rows(Griglia.RowCount - 1).Cells(11).Value = ImmagineInviaEmail.Image
                Case Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(11).Value = ImmagineVuota.Image
            End Select

            ' Column 12 starts as False on each added row.
            Griglia.Rows(Griglia.RowCount - 1).Cells(12).Value = False
            ' Columns 13 to 18 keep raw values for later use: PartitaIva, the Esito code, the
            ' original file name, AnagraficaDestinatario, PartitaIva again and
            ' CodiceFiscaleDestinatario.
            Griglia.Rows(Griglia.RowCount - 1).Cells(13).Value = GrigliaTemp.Rows(i).Cells(5).FormattedValue
            Griglia.Rows(Griglia.RowCount - 1).Cells(14).Value = GrigliaTemp.Rows(i).Cells(8).FormattedValue
            Griglia.Rows(Griglia.RowCount - 1).Cells(15).Value = GrigliaTemp.Rows(i).Cells(14).FormattedValue
            Griglia.Rows(Griglia.RowCount - 1).Cells(16).Value = GrigliaTemp.Rows(i).Cells(16).FormattedValue
            Griglia.Rows(Griglia.RowCount - 1).Cells(17).Value = GrigliaTemp.Rows(i).Cells(5).FormattedValue
            Griglia.Rows(Griglia.RowCount - 1).Cells(18).Value = GrigliaTemp.Rows(i).Cells(15).FormattedValue

            ' The outcome is underlined and blue when its notification file can be opened.
            If Griglia.Rows(Griglia.RowCount - 1).Cells(9).FormattedValue <> "" Then
                Griglia(8, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Underline)
                Griglia(8, Griglia.RowCount - 1).Style.ForeColor = Color.FromArgb(0, 0, 255)
            End If

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            ' DoEvents lets the progress bar repaint inside the loop, and any other pending user
            ' input is handled here as well.
            Application.DoEvents()
        Next

        Griglia.Visible = True

        ' The timer is started once the fill is complete.
        TimerProgressBarEsportazione.Start()

    End Sub

End Class
