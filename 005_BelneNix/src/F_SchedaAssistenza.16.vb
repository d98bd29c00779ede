' Loads a service card's detail lines from MySQL into the RigheAssistenza grid, totals their
' taxable, VAT and gross amounts, and keeps a progress label in step with a slider. It also runs
' the panel that turns the card into another document. Choosing a target code fills in its type,
' numbering group and series, and proposes the next number. Two checks then look for a document
' that already has that number, and for dates that break the numbering order. Many text and
' selection handlers only set Modificato, which marks the form as having unsaved changes. Each
' query runs on the shared ConnessioneDB and closes its reader before returning, so the connection
' can take the next command.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing 'x SelectPrinter
Imports ActiveReports
Imports System.Math

Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from the saved lines of the card whose key is in Indice, in stored order.
    ''' Numeric cells are shown formatted, and null or zero values become blank. Each line whose
    ''' article moves stock is also queued in DataTableArticoliDaImpostareComeDaRiallinare.
    ''' </summary>
    Public Sub CaricaRighe()
        Dim MyCommand As New MySqlCommand
        Dim MyReader As MySqlDataReader

        ' The flag is raised while the grid is filled and lowered at the end, so any handler
        ' reading it can tell that the cells are being set by this load.
        NonFareControlloEsistenzaArticoloRipetuto = True

        ' Trimming to one row drops the previous lines and keeps only the trailing row.
        ' CalcolaTotali skips that row by stopping at RowCount - 2.
        RigheAssistenza.RowCount = 1

        Dim Comando As String
        ' Val turns a blank or non-numeric Indice into 0. Ordering by indice keeps the lines in
        ' the order they were saved.
        Comando = "Select * FROM TabellaRigheSchedaAssistenza where IndiceSchedaAssistenza = " & Val(Indice.Text) & " order by indice "
        MyCommand.CommandText = Comando
        MyCommand.Connection = ConnessioneDB
        MyReader = MyCommand.ExecuteReader

        ' Each Rows.Add inserts just before the trailing row, so the new row's index always equals
        ' y. For example, the first line goes to row 0 and the second to row 1.
        Dim y As Integer = 0

        If MyReader.HasRows Then

            While MyReader.Read()

                RigheAssistenza.Rows.Add()
                RigheAssistenza.Rows(y).Cells(0).Value = MyReader("Codice")
                RigheAssistenza.Rows(y).Cells(1).Value = MyReader("Descrizione")
                RigheAssistenza.Rows(y).Cells(2).Value = MyReader("UM")
                ' With g_DecimaliQta = 2, a quantity of 2.5 shows as "2.50". A stored 0 formats to
                ' "0.00", which compares equal to 0, so the cell is blanked.
                If Not IsDBNull(MyReader("Qta")) Then
                    RigheAssistenza.Rows(y).Cells(3).Value = FormatNumber(MyReader("Qta"), g_DecimaliQta)
                    If RigheAssistenza.Rows(y).Cells(3).Value = 0 Then RigheAssistenza.Rows(y).Cells(3).Value = ""
                Else
                    RigheAssistenza.Rows(y).Cells(3).Value = ""
                End If
                If Not IsDBNull(MyReader("PrezzoUnitario")) Then
                    RigheAssistenza.Rows(y).Cells(4).Value = FormatNumber(MyReader("PrezzoUnitario"), g_DecimaliPrezzo)
                    If RigheAssistenza.Rows(y).Cells(4).Value = 0 Then RigheAssistenza.Rows(y).Cells(4).Value = ""
                Else
                    RigheAssistenza.Rows(y).Cells(4).Value = ""
                End If
                ' The discount text is copied as stored, without number formatting.
                If Not IsDBNull(MyReader("ScontoTEXT")) Then
                    RigheAssistenza.Rows(y).Cells(5).Value = MyReader("ScontoTEXT")
                Else
                    RigheAssistenza.Rows(y).Cells(5).Value = ""
                End If
                ' The two discount percentages are copied raw, not formatted, and only blanked
                ' when they are zero.
                If Not IsDBNull(MyReader("Sconto1")) Then
                    RigheAssistenza.Rows(y).Cells(6).Value = MyReader("Sconto1")
                    If RigheAssistenza.Rows(y).Cells(6).Value = 0 Then RigheAssistenza.Rows(y).Cells(6).Value = ""
                Else
                    RigheAssistenza.Rows(y).Cells(6).Value = ""
                End If
                If Not IsDBNull(MyReader("Sconto2")) Then
                    RigheAssistenza.Rows(y).Cells(7).Value = MyReader("Sconto2")
                    If RigheAssistenza.Rows(y).Cells(7).Value = 0 Then RigheAssistenza.Rows(y).Cells(7).Value = ""
                Else
                    RigheAssistenza.Rows(y).Cells(7).Value = ""
                End If
                RigheAssistenza.Rows(y).Cells(8).Value = MyReader("CodiceIva")
                If Not IsDBNull(MyReader("Totale")) Then
                    RigheAssistenza.Rows(y).Cells(9).Value = FormatNumber(MyReader("Totale"), g_DecimaliValuta)
                    If RigheAssistenza.Rows(y).Cells(9).Value = 0 Then RigheAssistenza.Rows(y).Cells(9).Value = ""
                Else
                    RigheAssistenza.Rows(y).Cells(9).Value = ""
                End If

                ' Columns past 9 are reached through the NumCol indices. The VAT amount alone uses
                ' the fixed index 16, which CalcolaTotali also reads.
                RigheAssistenza.Rows(y).Cells(NumColArticolo).Value = MyReader("Articolo")
                RigheAssistenza.Rows(y).Cells(NumColScarica).Value = MyReader("Scarica")
                RigheAssistenza.Rows(y).Cells(NumColSeriale).Value = MyReader("Seriale")
                If Not IsDBNull(MyReader("Imponibile")) Then
                    RigheAssistenza.Rows(y).Cells(NumColImponibile).Value = MyReader("Imponibile")
                Else
                    RigheAssistenza.Rows(y).Cells(NumColImponibile).Value = ""
                End If
                If Not IsDBNull(MyReader("Iva")) Then
                    RigheAssistenza.Rows(y).Cells(16).Value = MyReader("Iva")
                Else
                    RigheAssistenza.Rows(y).Cells(16).Value = ""
                End If
                If Not IsDBNull(MyReader("Ivato")) Then
                    RigheAssistenza.Rows(y).Cells(NumColIvato).Value = MyReader("Ivato")
                Else
                    RigheAssistenza.Rows(y).Cells(NumColIvato).Value = ""
                End If
                ' A warehouse code is shown as "code - description", with the description looked
                ' up by TrovaDescrizioneCodiceMagazzino.
                If MyReader("CodiceMagazzino") <> "" Then
                    RigheAssistenza.Rows(y).Cells(NumColCodiceMagazzino).Value = MyReader("CodiceMagazzino") & " - " & TrovaDescrizioneCodiceMagazzino(MyReader("CodiceMagazzino"))
                Else
                    RigheAssistenza.Rows(y).Cells(NumColCodiceMagazzino).Value = ""
                End If

                ' The line is queued only when its article moves stock and the displayed unit
                ' price is not negative. A code that appears on several lines is added once per
                ' line.
                If Not ArticoloCheNonMovimentaMagazzino(MyReader("Codice")) And ConvertiInNumero(RigheAssistenza.Rows(y).Cells(4).FormattedValue) >= 0 Then
                    DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add( _
                        MyReader("Codice"))
                End If

                y = y + 1

            End While

        End If
        MyReader.Close()

        ' Clears the selection that filling the grid leaves behind, and resets the info label.
        RigheAssistenza.ClearSelection()

        InfoRighe.Text = ""

        NonFareControlloEsistenzaArticoloRipetuto = False

    End Sub

    Private Sub InterventoRiparazioneRichiesta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterventoRiparazioneRichiesta.TextChanged
        Modificato = True
    End Sub

    Private Sub InterventoRiparazioneEffettuata_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterventoRiparazioneEffettuata.TextChanged
        Modificato = True
    End Sub

    Private Sub Annotazioni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Annotazioni.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Sums the line amounts as the grid shows them. Each cell is parsed, rounded to
    ''' g_DecimaliValuta through FormatNumber and parsed again before it is added. With 2 decimals,
    ''' two lines of 1.234 give 1.23 + 1.23 = 2.46, not the 2.47 that rounding the raw sum would
    ''' give.
    ''' </summary>
    Public Sub CalcolaTotali()
        Dim TotIva As Double = 0
        Dim TotImponibile As Double = 0
        Dim TotDocumento As Double = 0

        ' The upper bound leaves out the last row, which is the empty trailing row kept by
        ' CaricaRighe.
        For i As Integer = 0 To RigheAssistenza.RowCount - 2

            TotImponibile = TotImponibile + ConvertiInNumeroPerDB(FormatNumber(ConvertiInNumeroPerDB(RigheAssistenza.Rows(i).Cells(NumColImponibile).FormattedValue), g_DecimaliValuta))
            TotIva = TotIva + ConvertiInNumeroPerDB(FormatNumber(ConvertiInNumeroPerDB(RigheAssistenza.Rows(i).Cells(16).FormattedValue), g_DecimaliValuta))
            TotDocumento = TotDocumento + ConvertiInNumeroPerDB(FormatNumber(ConvertiInNumeroPerDB(RigheAssistenza.Rows(i).Cells(NumColIvato).FormattedValue), g_DecimaliValuta))
        Next

        TotaleImponibile.Text = FormatNumber(TotImponibile, g_DecimaliValuta) & " €"
        TotaleIva.Text = FormatNumber(TotIva, g_DecimaliValuta) & " €"
        TotaleDocumento.Text = FormatNumber(TotDocumento, g_DecimaliValuta) & " €"

    End Sub

    ''' <summary>
    ''' Uses the slider value as an index into the list of progress states and shows that state in
    ''' both the combo and the label.
    ''' </summary>
    Public Sub AggiornaStatoAvanzamento()

        ' Under Resume Next, an index outside the list skips the failing line, and the texts keep
        ' their previous values.
        On Error Resume Next

        ' With no states configured there is nothing to show, so both texts are left alone.
        If ComboStatiAvanzamento.Items.Count = 0 Then Exit Sub

        ComboStatiAvanzamento.Text = ComboStatiAvanzamento.Items(AvanzamentoRiparazione.Value)
        LabelAvanzamentoRiparazione.Text = ComboStatiAvanzamento.Items(AvanzamentoRiparazione.Value)

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Only a mouse action on the slider marks the card as modified. ValueChanged just refreshes
    ''' the texts, so setting Value in code does not flag a change.
    ''' </summary>
    Private Sub AvanzamentoRiparazione_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AvanzamentoRiparazione.MouseUp
        Modificato = True
    End Sub

    Private Sub AvanzamentoRiparazione_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvanzamentoRiparazione.ValueChanged

        AggiornaStatoAvanzamento()

    End Sub

    ''' <summary>
    ''' Opens the shared list editor on the progress states of the current card type. Before the
    ''' dialog opens, g_RiferimentoCombo is set to a key that includes CodiceSchedaAssistenza, so
    ''' each card type keeps its own list.
    ''' </summary>
    Private Sub ConfiguraStatiAvanzamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraStatiAvanzamento.Click

        On Error Resume Next
        ' Disposing the default instance makes the next reference to F_DatiCombo build a fresh
        ' form. The error handler covers the case where no instance can be disposed.
        F_DatiCombo.Dispose()
        On Error GoTo 0
        F_DatiCombo.LabelTitolo.Text = "Stati Avanzamento (" & CodiceSchedaAssistenza.Text & ")"

        g_RiferimentoCombo = "F_SchedaAssistenza_StatiAvanzamento_" & CodiceSchedaAssistenza.Text

        AggiornaStatiAvanzamento = True

        F_DatiCombo.ShowDialog()
        ActivatedDopoShowDialog(Me)

        ' The key is cleared after the dialog closes, so later uses of F_DatiCombo do not pick up
        ' this list.
        g_RiferimentoCombo = ""

    End Sub

    Private Sub StatoSchedaAssistenza_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatoIntervento.SelectedIndexChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Toggles the conversion panel. Opening it refreshes the target type and the proposed number,
    ''' then lays the panel over the destination area.
    ''' </summary>
    Private Sub TrasformaDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrasformaDocumento.Click

        ' This g_TipoLicenza value blocks conversion with a warning before the panel is touched.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If GroupBoxTrasformaIn.Visible Then

            GroupBoxTrasformaIn.Visible = False

        Else

            ChiudiGeneraDocumento.Text = "Annulla"

            ' The type must load before the number is proposed, because
            ' ProponiNumeroDocumentoTrasforma chooses its query by GruppoNumerazioneTrasforma.
            CaricaTipoDocumentoTrasforma()
            ProponiNumeroDocumentoTrasforma()

            GroupBoxTrasformaIn.Location = GroupBoxDestinazione.Location

            ' For "INT" the panel spans the destination and notes areas, and for "RIP" it spans
            ' the article information and notes areas. Any other code keeps the current width.
            Select Case CodiceSchedaAssistenza.Text

                Case "INT"

                    GroupBoxTrasformaIn.Width = GroupBoxDestinazione.Width + GroupBoxAnnotazioni.Width + 4

                Case "RIP"

                    GroupBoxTrasformaIn.Width = GroupBoxInformazioniArticolo.Width + GroupBoxAnnotazioni.Width + 4

            End Select

            GroupBoxTrasformaIn.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

            GroupBoxTrasformaIn.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Reads the series of the selected target code. The field is cleared first, so a code with no
    ''' match leaves it blank.
    ''' </summary>
    Public Sub CaricaSerieTrasforma()

        Dim MyCommand As New MySqlCommand
        Dim MyReader As MySqlDataReader

        SerieDocumentoTrasforma.Text = ""

        g_Comando = "Select Serie FROM TabellaTipiDiDocumenti WHERE codice = @Codice"

        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@Codice", CodiceDocumentoTrasforma.Text)
        MyCommand.Connection = ConnessioneDB
        MyReader = MyCommand.ExecuteReader

        If MyReader.HasRows Then
            MyReader.Read()
            SerieDocumentoTrasforma.Text = MyReader("Serie")
        End If
        MyReader.Close()

    End Sub

    ''' <summary>
    ''' Fills the target document's description and numbering group from its code. When the code has
    ''' no match, both fields keep their earlier values.
    ''' </summary>
    Public Sub CaricaTipoDocumentoTrasforma()

        Dim MyCommand As New MySqlCommand
        Dim MyReader As MySqlDataReader

        g_Comando = "Select Documento, Gruppo FROM TabellaTipiDiDocumenti where Codice = @Codice "

        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@Codice", CodiceDocumentoTrasforma.Text)
        MyCommand.Connection = ConnessioneDB
        MyReader = MyCommand.ExecuteReader

        If MyReader.HasRows Then
            MyReader.Read()
            TipoDocumentoTrasforma.Text = MyReader("Documento")
            GruppoNumerazioneTrasforma.Text = MyReader("Gruppo")
        End If
        MyReader.Close()

    End Sub

    ''' <summary>
    ''' Swallowing every key makes the series field read-only from the keyboard. Only
    ''' CaricaSerieTrasforma sets its text.
    ''' </summary>
    Private Sub SerieDocumentoTrasforma_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SerieDocumentoTrasforma.KeyDown
        e.Handled = True
    End Sub

    Private Sub SerieDocumentoTrasforma_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SerieDocumentoTrasforma.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' As the document date of F_Documenti: the calendar opens on the card's date; a date that does
    ''' not parse becomes today.
    ''' </summary>
    Private Sub DataSchedaAssistenza_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataSchedaAssistenza.DoubleClick
        ' g_DataSelezionata passes the current text to the calendar and carries the choice back.
        ' An empty value leaves the field unchanged, and Resume Next ignores any error on the way.
        On Error Resume Next
        g_DataSelezionata = DataSchedaAssistenza.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then DataSchedaAssistenza.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub

    Private Sub DataSchedaAssistenza_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataSchedaAssistenza.LostFocus
        ' On leaving the field, the text is normalised by ConvertiInData. Anything IsDateCris
        ' rejects is replaced by today's date.
        DataSchedaAssistenza.Text = ConvertiInData(DataSchedaAssistenza.Text)
        If Not IsDateCris(DataSchedaAssistenza.Text) Then DataSchedaAssistenza.Text = Now.Date
    End Sub

    Private Sub DataDocumentoTrasforma_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataDocumentoTrasforma.DoubleClick

        On Error Resume Next
        g_DataSelezionata = DataDocumentoTrasforma.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then DataDocumentoTrasforma.Text = g_DataSelezionata

        On Error GoTo 0

    End Sub

    Private Sub DataDocumentoTrasforma_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataDocumentoTrasforma.LostFocus
        DataDocumentoTrasforma.Text = ConvertiInData(DataDocumentoTrasforma.Text)
        If Not IsDateCris(DataDocumentoTrasforma.Text) Then DataDocumentoTrasforma.Text = Now.Date
    End Sub

    ''' <summary>
    ''' Keeps the description combo on the same index. It then reloads the type, group, series and
    ''' proposed number, in that order, and shows the invoiced checkbox.
    ''' </summary>
    Private Sub CodiceDocumentoTrasforma_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceDocumentoTrasforma.SelectedIndexChanged
        DocTrasforma.SelectedIndex = CodiceDocumentoTrasforma.SelectedIndex
        CaricaTipoDocumentoTrasforma()
        CaricaSerieTrasforma()
        ProponiNumeroDocumentoTrasforma()
        ImpostaComeFatturato.Visible = True
    End Sub

    Private Sub DocTrasforma_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocTrasforma.SelectedIndexChanged
        ' Mirrors the choice back to the code combo. Assigning the index it already has raises no
        ' further event, so the two handlers do not loop.
        CodiceDocumentoTrasforma.SelectedIndex = DocTrasforma.SelectedIndex
    End Sub

    ''' <summary>
    ''' Proposes one more than the highest number in the target date's year, so a highest of 41
    ''' gives 42 and an empty year gives 1. Without a group it looks at this code only. With a group
    ''' it looks at every code that shares it. When the date is not valid, the previous number
    ''' stays.
    ''' </summary>
    Public Sub ProponiNumeroDocumentoTrasforma()

        Dim comm As New MySqlCommand
        Dim Reader As MySqlDataReader

        If Not IsDate(DataDocumentoTrasforma.Text) Then Exit Sub

        If GruppoNumerazioneTrasforma.Text = "" Then

            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti WHERE year(DataDocumento) = " & Year(DateValue(DataDocumentoTrasforma.Text)) & _
                        "  and CodiceDocumento = @CodiceDocumento" & _
                        " order by NumeroDocumento desc"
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
            ' The stored number is added to 1 as a number before it goes back into the text box.
            NumeroDocumentoTrasforma.Text = Reader("NumeroDocumento") + 1
        Else
            NumeroDocumentoTrasforma.Text = "1"
        End If

        Reader.Close()

    End Sub

    ''' <summary>
    ''' Returns True and shows an error when a document with the same code, series and number
    ''' already exists in the target date's year. DateValue raises an error on a date that does not
    ''' parse, so callers need a valid DataDocumentoTrasforma.
    ''' </summary>
    Public Function EsistenzaDocumentoDaCreareInTrasformazione() As Boolean

        Dim comm As New MySqlCommand

        EsistenzaDocumentoDaCreareInTrasformazione = False

        Dim Reader As MySqlDataReader

        g_Comando = " Select Indice FROM TabellaDocumenti WHERE year(DataDocumento) = " & Year(DateValue(DataDocumentoTrasforma.Text)) & _
                        "  and CodiceDocumento = @CodiceDocumento" & _
                        " and NumeroDocumento = " & Val(NumeroDocumentoTrasforma.Text) & _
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

    Private Sub ChiudiGeneraDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChiudiGeneraDocumento.Click

        GroupBoxTrasformaIn.Visible = False

    End Sub

    ''' <summary>
    ''' Returns True and warns when the proposed number and date break the order within the year, by
    ''' code or by group. For example, number 10 is flagged if number 8 carries a later date, or if
    ''' number 12 carries an earlier one. Documents on the same date are never flagged, because both
    ''' comparisons are strict.
    ''' </summary>
    Public Function EsistenzaDataDocumentoAntecedente() As Boolean

        Dim comm As New MySqlCommand

        EsistenzaDataDocumentoAntecedente = False

        Dim Reader As MySqlDataReader

        If GruppoNumerazioneTrasforma.Text = "" Then

            g_Comando = " Select Indice FROM TabellaDocumenti WHERE TabellaDocumenti.CodiceDocumento = @CodiceDocumento and Year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumentoTrasforma.Text)) & _
                        "  and ((TabellaDocumenti.datadocumento > '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoTrasforma.Text)) & "' and TabellaDocumenti.numerodocumento < " & Val(NumeroDocumentoTrasforma.Text) & ") " & _
                        " or (TabellaDocumenti.datadocumento < '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoTrasforma.Text)) & "' and TabellaDocumenti.numerodocumento > " & Val(NumeroDocumentoTrasforma.Text) & "))"

            comm.CommandText = g_Comando
            comm.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumentoTrasforma.Text)
            comm.Connection = ConnessioneDB
            Reader = comm.ExecuteReader

            If Reader.HasRows Then
                Reader.Read()
                EsistenzaDataDocumentoAntecedente = True
                MsgBox("Attenzione, ci sono incongruenze nella data del documento (non può essere inferiore a quella di un documento precedente o maggiore di quella di un documento successivo), impossibile memorizzare!", MsgBoxStyle.Information)
            End If

            Reader.Close()

        Else

            ' The group branch joins document types, so documents of any code in the same
            ' numbering group are checked together.
            g_Comando = " select TabellaDocumenti.Indice from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento " &
                        " where TabellaTipiDiDocumenti.Gruppo = @Gruppo and Year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumentoTrasforma.Text)) & _
                        "  and ((TabellaDocumenti.datadocumento > '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoTrasforma.Text)) & "' and TabellaDocumenti.numerodocumento < " & Val(NumeroDocumentoTrasforma.Text) & ") " & _
                        " or (TabellaDocumenti.datadocumento < '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoTrasforma.Text)) & "' and TabellaDocumenti.numerodocumento > " & Val(NumeroDocumentoTrasforma.Text) & " )) "

            comm.CommandText = g_Comando
            comm.Parameters.AddWithValue("@Gruppo", GruppoNumerazioneTrasforma.Text)
            comm.Connection = ConnessioneDB
            Reader = comm.ExecuteReader

            If Reader.HasRows Then
                Reader.Read()
                EsistenzaDataDocumentoAntecedente = True
                MsgBox("Attenzione, ci sono incongruenze nella data del documento (non può essere inferiore a quella di un documento precedente o maggiore di quella di un documento successivo), impossibile memorizzare!", MsgBoxStyle.Information)
            End If

            Reader.Close()

        End If

    End Function

    Private Sub ImpostaComeFatturato_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImpostaComeFatturato.MouseUp
        ' Boolean.GetHashCode gives 1 for True and 0 for False, so the checkbox state is stored as
        ' an integer setting. It is saved only on a mouse release, not when the state is set in
        ' code.
        ScriviVarInteger("F_SchedaAssistenza_ImpostaComeFatturato", ImpostaComeFatturato.Checked.GetHashCode)
    End Sub

End Class
