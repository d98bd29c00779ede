' Manages the payment-terms table. On load it fills the account and VAT-code lists, builds the
' grid, and can preselect a payment whose code a caller left in g_CodicePagamento. Choosing a
' payment copies the matching grid row into the edit fields and blanks zero values. It also locks
' the identifying fields when documents already use that code. On closing it reloads the shared
' cached "TabellaPagamenti" table and closes the print preview.
Imports MySql.Data.MySqlClient
Imports ActiveReports
Imports System.Drawing.Printing
Imports ActiveReports.Export.Pdf
Partial Public Class F_TabellaPagamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the form becomes active, not only on first show, so the cursor returns to the
    ''' code field.
    ''' </summary>
    Private Sub F_TabellaPagamenti_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Codice.Focus()
    End Sub
    Private Sub F_TabellaPagamenti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Refreshes the shared cached copy of the table, so other forms that read
        ' DataSetGenericoDiAppoggio see the changes made here.
        Call CaricaDatasetGenericoDiAppoggio("TabellaPagamenti")

        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        On Error GoTo 0

    End Sub


    Private Sub F_TabellaPagamenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm

        Me.Text = "BelneNix    -    Tabella Pagamenti"

        Griglia.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        CaselleDiControlloGriglia(Griglia)

        Me.DataEsempio.Text = Now.Date

        ' The two lists are filled before the grid and the preselection, so SelezionaPagamento can
        ' set Conto and CodiceIvaSpeseIncasso against lists that are already loaded.
        Call CaricaConti()
        Call CaricaIvaSpeseIncasso()
        Call AggiornaGriglia()

        ' The code is consumed once and then cleared, so the next opening of the form does not
        ' select it again.
        If g_CodicePagamento <> "" Then
            Call SelezionaPagamento(g_CodicePagamento)
            g_CodicePagamento = ""
        End If

        Codice.Focus()

    End Sub


    Public Sub CaricaConti()

        Dim mDatareader As MySqlDataReader
        Dim mUpdateCommand As New MySqlCommand


        Conto.Text = ""
        Conto.Items.Clear()
        ' The leading empty item lets a payment have no account.
        Conto.Items.Add("")

        ' Rows with Indice of zero or less are left out of the list.
        g_Comando = "Select Conto FROM TabellaContiPrimaNota WHERE Indice > 0 ORDER BY Conto "

        mUpdateCommand.CommandText = g_Comando
        mUpdateCommand.Connection = ConnessioneDB

        mDatareader = mUpdateCommand.ExecuteReader()

        If mDatareader.HasRows = True Then

            Do While mDatareader.Read

                Conto.Items.Add(mDatareader.Item("Conto"))

            Loop
        End If

        mDatareader.Close()

    End Sub


    Public Sub CaricaIvaSpeseIncasso()

        Dim i As Integer
        Dim mAppoggio As String

        ' The typed value is saved and put back, so rebuilding the item list does not wipe the
        ' current entry. The list is filled from the cached TabellaIVA table, which must already
        ' be loaded.
        mAppoggio = CodiceIvaSpeseIncasso.Text

        CodiceIvaSpeseIncasso.Text = ""
        CodiceIvaSpeseIncasso.Items.Clear()

        CodiceIvaSpeseIncasso.Text = mAppoggio

        For i = 0 To (DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1)
            CodiceIvaSpeseIncasso.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(i).Item("Codice"))
        Next

    End Sub

    ''' <summary>
    ''' Every row is scanned without exiting early, so if several rows share the code, the last one
    ''' wins. If no row matches, the fields keep their old values and the lock test below uses the
    ''' previous Codice.Text.
    ''' </summary>
    Public Sub SelezionaPagamento(ByVal CodicePagamentoDaSelezionare As String)

        Dim i As Integer

        For i = 0 To (Griglia.RowCount - 1)

            If Griglia.Rows(i).Cells(1).FormattedValue = CodicePagamentoDaSelezionare Then

                Griglia.Rows(i).Selected = True

                IndicePagamento.Text = Griglia.Rows(i).Cells(0).FormattedValue
                Codice.Text = Griglia.Rows(i).Cells(1).FormattedValue
                Descrizione.Text = Griglia.Rows(i).Cells(2).FormattedValue
                ' The checkboxes take the raw cell Value, which is expected to be Boolean, not the
                ' formatted text.
                Attivo.Checked = Griglia.Rows(i).Cells(3).Value
                NumeroRate.Text = Griglia.Rows(i).Cells(4).FormattedValue
                MesiPrimaRata.Text = Griglia.Rows(i).Cells(5).FormattedValue
                MesiPrimaRataPiuGiorni.Text = Griglia.Rows(i).Cells(6).FormattedValue
                MesiTraRate.Text = Griglia.Rows(i).Cells(7).FormattedValue
                MesiTraRatePiuGiorni.Text = Griglia.Rows(i).Cells(8).FormattedValue
                RipartizioneIva.Text = Griglia.Rows(i).Cells(9).FormattedValue
                DecorrenzaPrimaRata.Text = Griglia.Rows(i).Cells(10).FormattedValue
                DecorrenzaPrimaRataPiuGiorni.Text = Griglia.Rows(i).Cells(11).FormattedValue
                ImpostaDocumentoComePagato.Checked = Griglia.Rows(i).Cells(12).Value
                TipoRiba.Checked = Griglia.Rows(i).Cells(13).Value
                TipoBonificoBancario.Checked = Griglia.Rows(i).Cells(14).Value

                Conto.Text = ""
                Conto.Text = Griglia.Rows(i).Cells(15).FormattedValue

                CodicePerFatturaPA.Text = Griglia.Rows(i).Cells(16).FormattedValue

                DescrizioneSpeseIncasso.Text = Griglia.Rows(i).Cells(18).FormattedValue
                ImportoSpeseIncasso.Text = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(19).FormattedValue), g_DecimaliValuta)
                CodiceIvaSpeseIncasso.Text = Griglia.Rows(i).Cells(20).FormattedValue

                If ConvertiInNumeroPerDB(ImportoSpeseIncasso.Text) = 0 Then
                    ImportoSpeseIncasso.Text = ""
                End If

                RateDiAgosto.Text = Griglia.Rows(i).Cells(21).FormattedValue
                GiorniPosticipaAgosto.Text = Griglia.Rows(i).Cells(22).FormattedValue

                RateDiDicembre.Text = Griglia.Rows(i).Cells(23).FormattedValue

                GiorniPosticipaDicembre.Text = Griglia.Rows(i).Cells(24).FormattedValue

                ' Val returns 0 for empty or non-numeric text, so "0", "" and "abc" all end up
                ' blank.
                If Val(NumeroRate.Text) = 0 Then
                    NumeroRate.Text = ""
                End If

                If Val(MesiPrimaRata.Text) = 0 Then
                    MesiPrimaRata.Text = ""
                End If

                If Val(MesiPrimaRataPiuGiorni.Text) = 0 Then
                    MesiPrimaRataPiuGiorni.Text = ""
                End If

                If Val(MesiTraRate.Text) = 0 Then
                    MesiTraRate.Text = ""
                End If

                If Val(MesiTraRatePiuGiorni.Text) = 0 Then
                    MesiTraRatePiuGiorni.Text = ""
                End If

                If Val(DecorrenzaPrimaRataPiuGiorni.Text) = 0 Then
                    DecorrenzaPrimaRataPiuGiorni.Text = ""
                End If

                If Val(GiorniPosticipaAgosto.Text) = 0 Then
                    GiorniPosticipaAgosto.Text = ""
                End If

                If Val(GiorniPosticipaDicembre.Text) = 0 Then
                    GiorniPosticipaDicembre.Text = ""
                End If


                Griglia.FirstDisplayedScrollingRowIndex = i

            End If

        Next

        ' A saved payment (non-zero index) that documents already use cannot have its code,
        ' description, type or GroupBox5 changed. A new record stays fully editable. And does not
        ' short-circuit, so the document check always runs.
        If CreatiDocumentiConTipoPagamento(Codice.Text) = True And Val(IndicePagamento.Text) <> 0 Then

            TipoRiba.Enabled = False
            TipoBonificoBancario.Enabled = False

            Codice.Enabled = False
            Descrizione.Enabled = False

            GroupBox5.Enabled = False

        Else

            TipoRiba.Enabled = True
            TipoBonificoBancario.Enabled = True

            Codice.Enabled = True
            Descrizione.Enabled = True

            GroupBox5.Enabled = True

        End If

    End Sub


End Class
