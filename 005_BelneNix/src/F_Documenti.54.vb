Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

#Region "Trasforma documento in ..."

    ''' <summary>
    ''' Opens or closes the panel for turning the loaded document into one of another type; on
    ''' opening the target type, series and number are proposed.
    ''' </summary>
    Private Sub TrasformaDocumento_Click(sender As Object, e As EventArgs) Handles TrasformaDocumento.Click
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If GroupBoxTrasformaIn.Visible Then
            GroupBoxTrasformaIn.Visible = False
        Else
            ChiudiGeneraDocumento.Text = "Annulla"
            If Not IsDateCris(DataDocumentoTrasforma.Text) Then DataDocumentoTrasforma.Text = Now.Date
            CaricaTipoDocumentoTrasforma()
            CaricaSerieTrasforma()
            ProponiNumeroDocumentoTrasforma()
            ' The panel takes the place of the document options box.
            GroupBoxParametriDocumento.Visible = False
            VisualizzaOpzioniDocumento.Image = ImmagineApriParametriDocumento.Image
            GroupBoxTrasformaIn.Location = New Point(497, 54)
            GroupBoxTrasformaIn.Size = New Drawing.Size(Me.Width - 1280 + 558, 217)
            GroupBoxTrasformaIn.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            GroupBoxTrasformaIn.Visible = True
            GroupBoxTrasformaIn.BringToFront()
        End If
    End Sub

    Public Sub CaricaSerieTrasforma()
        SerieDocumentoTrasforma.Text = ""
        For Each Riga As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Codice = '" & ConvertiInStringa(CodiceDocumentoTrasforma.Text) & "'")
            SerieDocumentoTrasforma.Text = Riga("Serie").ToString
            Exit For
        Next
    End Sub

    ''' <summary>
    ''' Type name, numbering group and e-invoice kind of the target type. With no match the
    ''' fields keep their values.
    ''' </summary>
    Public Sub CaricaTipoDocumentoTrasforma()
        For Each Riga As DataRow In DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Codice = '" & ConvertiInStringa(CodiceDocumentoTrasforma.Text) & "'")
            TipoDocumentoTrasforma.Text = Riga("Documento").ToString
            GruppoNumerazioneTrasforma.Text = Riga("Gruppo").ToString
            TipoDocumentoFatturaElettronicaTrasforma.Text = Riga("TipoDocumentoFatturaElettronica").ToString
            TipoFatturaElettronicaSemplificataTrasforma.Checked = (Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD07" Or Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD08" Or Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD09")
            Exit For
        Next
    End Sub

    ''' <summary>
    ''' The series comes only from the target type.
    ''' </summary>
    Private Sub SerieDocumentoTrasforma_KeyDown(sender As Object, e As KeyEventArgs) Handles SerieDocumentoTrasforma.KeyDown
        e.Handled = True
    End Sub

    Private Sub SerieDocumentoTrasforma_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SerieDocumentoTrasforma.KeyPress
        e.Handled = True
    End Sub

    Private Sub DataDocumentoTrasforma_DoubleClick(sender As Object, e As EventArgs) Handles DataDocumentoTrasforma.DoubleClick
        On Error Resume Next
        g_DataSelezionata = DataDocumentoTrasforma.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then DataDocumentoTrasforma.Text = g_DataSelezionata
        ProponiNumeroDocumentoTrasforma()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Text that does not read as a date falls back to today; the number follows the year.
    ''' </summary>
    Private Sub DataDocumentoTrasforma_LostFocus(sender As Object, e As EventArgs) Handles DataDocumentoTrasforma.LostFocus
        DataDocumentoTrasforma.Text = ConvertiInDataSenzaMsgbox(DataDocumentoTrasforma.Text)
        If Not IsDateCris(DataDocumentoTrasforma.Text) Then DataDocumentoTrasforma.Text = Now.Date
        ProponiNumeroDocumentoTrasforma()
    End Sub

    ''' <summary>
    ''' CodiceDocumentoTrasforma and DocTrasforma are parallel lists kept on the same index; the
    ''' type load fills GruppoNumerazioneTrasforma, which the number proposal reads.
    ''' </summary>
    Private Sub CodiceDocumentoTrasforma_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CodiceDocumentoTrasforma.SelectedIndexChanged
        DocTrasforma.SelectedIndex = CodiceDocumentoTrasforma.SelectedIndex
        CaricaTipoDocumentoTrasforma()
        CaricaSerieTrasforma()
        ProponiNumeroDocumentoTrasforma()
        ImpostaComeFatturato.Visible = True
    End Sub

    Private Sub DocTrasforma_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DocTrasforma.SelectedIndexChanged
        CodiceDocumentoTrasforma.SelectedIndex = DocTrasforma.SelectedIndex
    End Sub

    ''' <summary>
    ''' The highest number of the date's year plus one (1 when none), counted per type code or,
    ''' with a numbering group, over every type of the group. An invalid date keeps the number.
    ''' </summary>
    Public Sub ProponiNumeroDocumentoTrasforma()
        Dim comm As New MySqlCommand
        Dim Reader As MySqlDataReader

        If Not IsDateCris(DataDocumentoTrasforma.Text) Then Exit Sub

        If GruppoNumerazioneTrasforma.Text = "" Then
            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti WHERE year(DataDocumento) = " & Year(DateValue(DataDocumentoTrasforma.Text)) &
                        "  and CodiceDocumento = @CodiceDocumento order by NumeroDocumento desc"
            comm.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoTrasforma.Text)
        Else
            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento " &
                        " WHERE TabellaTipiDiDocumenti.Gruppo = @Gruppo and year(TabellaDocumenti.DataDocumento) = " & Year(DateValue(DataDocumentoTrasforma.Text)) & "  order by TabellaDocumenti.NumeroDocumento desc"
            comm.Parameters.AddWithValue("@Gruppo", GruppoNumerazioneTrasforma.Text)
        End If

        comm.CommandText = g_Comando
        comm.Connection = ConnessioneDB
        Reader = comm.ExecuteReader

        If Reader.HasRows Then
            Reader.Read()
            NumeroDocumentoTrasforma.Text = Reader("NumeroDocumento") + 1
        Else
            NumeroDocumentoTrasforma.Text = "1"
        End If
        Reader.Close()
    End Sub

    ''' <summary>
    ''' True, with a warning, when a document with the same year, code, number and series exists.
    ''' </summary>
    Public Function EsistenzaDocumentoDaCreareInTrasformazione() As Boolean
        Dim comm As New MySqlCommand
        Dim Reader As MySqlDataReader

        EsistenzaDocumentoDaCreareInTrasformazione = False

        g_Comando = " Select Indice FROM TabellaDocumenti WHERE year(DataDocumento) = " & Year(DateValue(DataDocumentoTrasforma.Text)) &
                        "  and CodiceDocumento = @CodiceDocumento" &
                        " and NumeroDocumento = " & Val(NumeroDocumentoTrasforma.Text) &
                        "  and SerieDocumento = @SerieDocumento "
        comm.CommandText = g_Comando
        comm.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoTrasforma.Text)
        comm.Parameters.AddWithValue("@SerieDocumento", SerieDocumentoTrasforma.Text)
        comm.Connection = ConnessioneDB
        Reader = comm.ExecuteReader

        If Reader.HasRows Then
            EsistenzaDocumentoDaCreareInTrasformazione = True
            MsgBox("Attenzione il documento " & TipoDocumentoTrasforma.Text & " N° " & NumeroDocumentoTrasforma.Text & " esiste già impossibile crearlo!", MsgBoxStyle.Critical)
        End If
        Reader.Close()
    End Function

    Private Sub ChiudiGeneraDocumento_Click(sender As Object, e As EventArgs) Handles ChiudiGeneraDocumento.Click
        GroupBoxTrasformaIn.Visible = False
        TrasformaDocumento.Checked = False
    End Sub

    ''' <summary>
    ''' Saved on mouse release only, so a change from code is not stored.
    ''' </summary>
    Private Sub ImpostaComeFatturato_MouseUp(sender As Object, e As MouseEventArgs) Handles ImpostaComeFatturato.MouseUp
        ScriviVarInteger("F_Documenti_ImpostaComeFatturato", ImpostaComeFatturato.Checked.GetHashCode)
    End Sub

    ''' <summary>
    ''' "Genera »": the loaded document becomes a new, unsaved document of the chosen type with
    ''' the proposed number, series and date. Party, destination, payment, lines and notes are
    ''' kept; the parameters of the new type are applied, the stored due dates become new ones and
    ''' the source is added to the reference documents. With "Imposta documento corrente come
    ''' Fatturato" the source is marked as invoiced at once. The new document is written with
    ''' Crea.
    ''' </summary>
    Private Sub Trasforma_Click(sender As Object, e As EventArgs) Handles Trasforma.Click
        Dim Comando As New MySqlCommand
        Dim IndiceOrigine As Long
        Dim DocumentoOrigine As String
        Dim NumeroOrigine As String
        Dim DataOrigine As String

        If Val(Indice.Text) = 0 Then
            MsgBox("Attenzione, nessun documento selezionato!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If CodiceDocumentoTrasforma.Text = "" Then
            MsgBox("Attenzione selezionare il codice documento da creare!", MsgBoxStyle.Critical)
            CodiceDocumentoTrasforma.Focus()
            Exit Sub
        End If

        If Not IsDateCris(DataDocumentoTrasforma.Text) Or Val(NumeroDocumentoTrasforma.Text) = 0 Then
            MsgBox("Attenzione inserire correttamente numero e data del documento da creare!", MsgBoxStyle.Critical)
            NumeroDocumentoTrasforma.Focus()
            Exit Sub
        End If

        ' Unsaved changes are saved or dropped first: the new document starts from the stored one.
        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
        End If

        If EsistenzaDocumentoDaCreareInTrasformazione() = True Then Exit Sub

        If MsgBox("Procedere con la creazione del documento " & Chr(34) & TipoDocumentoTrasforma.Text & Chr(34) & " N° " & NumeroDocumentoTrasforma.Text & SerieDocumentoTrasforma.Text & " del " & DataDocumentoTrasforma.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        IndiceOrigine = Val(Indice.Text)
        DocumentoOrigine = TipoDocumento.Text
        NumeroOrigine = NumeroDocumento.Text & SerieDocumento.Text
        DataOrigine = DataDocumento.Text

        If ImpostaComeFatturato.Visible = True And ImpostaComeFatturato.Checked = True And Fatturato.Checked = False Then
            g_Comando = "UPDATE TabellaDocumenti SET Fatturato = 1 WHERE Indice = @Indice "
            Comando.CommandText = g_Comando
            Comando.Parameters.AddWithValue("@Indice", IndiceOrigine)
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

        ' The type changes without the clearing a change of type normally does; the agent's
        ' commission question is not asked again for the copied lines.
        CliccatoTrasformaDocumentoIn = True
        NonFareSelectChangeTipoDocumento = True
        CodiceDocumento.Text = CodiceDocumentoTrasforma.Text
        Doc.SelectedIndex = CodiceDocumento.SelectedIndex
        NonFareSelectChangeTipoDocumento = False
        CaricaTipoDocumento()
        SettaParametriDocumento()
        CaricaSerie()

        Indice.Text = ""
        NumeroDocumento.Text = NumeroDocumentoTrasforma.Text
        SerieDocumento.Text = SerieDocumentoTrasforma.Text
        DataDocumento.Text = DataDocumentoTrasforma.Text
        Fatturato.Checked = False
        DocumentoBloccato.Checked = False
        CreatoDa.Text = ""

        ' The due dates are written again for the new document.
        For i As Integer = 0 To GrigliaScadenze.RowCount - 1
            For c As Integer = 6 To 9
                If GrigliaScadenze.ColumnCount > c Then GrigliaScadenze.Rows(i).Cells(c).Value = ""
            Next
        Next

        For i As Integer = 0 To GrigliaRiferimenti.RowCount - 1
            GrigliaRiferimenti.Rows(i).Cells(0).Value = 0
        Next
        GrigliaRiferimenti.Rows.Add()
        With GrigliaRiferimenti.Rows(GrigliaRiferimenti.RowCount - 1)
            .Cells(0).Value = 0
            .Cells(1).Value = 0
            .Cells(2).Value = IndiceOrigine
            .Cells(3).Value = DocumentoOrigine
            .Cells(4).Value = NumeroOrigine
            .Cells(5).Value = DataOrigine
        End With
        GrigliaRiferimenti.ClearSelection()

        CalcolaTotali()
        ColoraStatoScadenze()
        ControllaStatoPagamentoDocumento()
        AggiornaGrigliaInfo()

        CliccatoTrasformaDocumentoIn = False
        GroupBoxTrasformaIn.Visible = False
        TrasformaDocumento.Checked = False
        Modificato = True

        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
