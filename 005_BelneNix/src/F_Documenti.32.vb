' Turns the document form's VAT grid into SQL text and manages the article rows grid and articles
' panel. SalvaGrigliaIva runs no query itself. It appends one DELETE and one INSERT per VAT row to
' the shared QueryDaInviareGenericaSalvataggio buffer, which another routine must then send. The
' select and deselect buttons set a flag column on every row of Righe, then call CalcolaTotali or
' ColoraFontCellaEvasi. InserisciArticoliCollegatiKIT expands a kit article into its component
' rows, reading components from the cached TabellaDistintaBase table.
Imports MySql.Data.MySqlClient


Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only appends to QueryDaInviareGenericaSalvataggio, so the caller must run the buffer after
    ''' this returns. Calling it twice before sending repeats every statement.
    ''' </summary>
    Public Sub SalvaGrigliaIva()
        Dim Trans As New MySqlCommand
        Dim CreaRegistrazione As Boolean
        Dim CreaCreditoDebitoDocumento As String



        Dim TipologiaRegistrazione As String
        ' The label text must include the literal double quotes to count as immediate. Any other
        ' text, including empty, gives "Differita".
        If LabelEsigibilitaIva.Text = """IMMEDIATA""" Then
            TipologiaRegistrazione = "Immediata"
        Else
            TipologiaRegistrazione = "Differita"
        End If

        ' Deleting first makes a re-save replace the stored VAT rows instead of adding duplicates.
        ' With an empty grid only this DELETE is added, so the stored rows are cleared.
        QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "DELETE from TabellaIvaDelDocumento where IndiceDocumento = " & Val(Indice.Text) & "; "


        ' DaTerzi decides which date goes into DataRiferimento and which credit/debit value keeps
        ' the amounts positive.
        If DaTerzi.Checked = True Then
            CreaRegistrazione = True
        Else
            CreaRegistrazione = False
        End If


        CreaCreditoDebitoDocumento = CreaCreditoDebito.Text
        For k = 0 To GrigliaIvaDocumento.RowCount - 1
            QueryDaInviareGenericaSalvataggio += "INSERT INTO TabellaIvaDelDocumento (IndiceDocumento, Codice, Valore, Imponibile, Importo, CodiceAnagrafica, TotaleIvato, CodiceDocumento, TipoDocumento,  NumeroDocumento, SerieDocumento, DataDocumento, DataRiferimento, ImponibilePerRegistroIva, ImpostaPerRegistroIva, EsigibilitaIva) "
            QueryDaInviareGenericaSalvataggio += "VALUES ("


            ' Values are appended in the same order as the column list above, and each ends with a
            ' comma except the last.
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Val(Indice.Text) & ", "
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInStringa(GrigliaIvaDocumento.Rows(k).Cells(0).Value) & "', "
            ' Str always writes a period as the decimal separator, whatever the regional settings,
            ' so numbers stay valid SQL. The leading space it adds to positive numbers is harmless
            ' here.
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(1).Value)) & ","
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(2).Value)) & ","
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(3).Value)) & ","
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
            ' TotaleIvato is taxable amount plus tax from cells 2 and 3, for example 100 + 22
            ' gives 122.
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(2).Value) _
                                                                                             + ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(3).Value)) & ","
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInStringa(CodiceDocumento.Text) & "', "
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInStringa(TipoDocumento.Text) & "', "
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Val(NumeroDocumento.Text) & ", "

            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInStringa(SerieDocumento.Text) & "', "
            ' DateValue throws if DataDocumento is not a readable date. The buffer then keeps the
            ' DELETE and a partial INSERT.
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) & "', "



            ' For documents from third parties the reference date comes from DataRiferimento.
            ' Otherwise the document date is repeated.
            If CreaRegistrazione = True Then
                QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimento.Text)) & "', "
            Else
                QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) & "', "
            End If

            ' Sign rules for the register amounts. Without DaTerzi, Credito or Autofattura keeps
            ' the sign and Debito negates it. With DaTerzi, Debito keeps it and Credito negates
            ' it. Any other value stores NULL in both. Example: Debito without DaTerzi and cells
            ' 100 and 22 give -100 and -22.
            If CreaRegistrazione = False Then
                ' Because Autofattura is tested first, it stays positive even when the document is
                ' Debito.
                If CreaCreditoDebitoDocumento = "Credito" Or TipologiaParametriDocumento.Text = "Autofattura" Then
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(2).Value)) & ","
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(3).Value)) & ","
                ElseIf CreaCreditoDebitoDocumento = "Debito" Then
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(2).Value) * -1) & ","
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(3).Value) * -1) & ","
                Else
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "null,"
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "null,"
                End If
            Else
                If CreaCreditoDebitoDocumento = "Debito" Then
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(2).Value)) & ","
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(3).Value)) & ","
                ElseIf CreaCreditoDebitoDocumento = "Credito" Then
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(2).Value) * -1) & ","
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "" & Str(ConvertiInNumeroPerDB(GrigliaIvaDocumento.Rows(k).Cells(3).Value) * -1) & ","
                Else
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "null,"
                    QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "null,"
                End If
            End If

            ' The last value has no trailing comma. The closing ");" separates this statement from
            ' the next one in the buffer.
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & "'" & ConvertiInStringa(TipologiaRegistrazione) & "' "
            QueryDaInviareGenericaSalvataggio = QueryDaInviareGenericaSalvataggio & ");"
        Next

    End Sub

    ''' <summary>
    ''' This handler and the four below clear the selection on every click and mouse event, so no
    ''' row of the VAT grid stays highlighted.
    ''' </summary>
    Private Sub GrigliaIvaDocumento_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaIvaDocumento.CellContentClick
        GrigliaIvaDocumento.ClearSelection()
    End Sub

    Private Sub GrigliaIvaDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaIvaDocumento.Click
        GrigliaIvaDocumento.ClearSelection()
    End Sub

    Private Sub GrigliaIvaDocumento_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaIvaDocumento.DoubleClick
        GrigliaIvaDocumento.ClearSelection()
    End Sub

    Private Sub GrigliaIvaDocumento_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaIvaDocumento.MouseDown
        GrigliaIvaDocumento.ClearSelection()
    End Sub

    Private Sub GrigliaIvaDocumento_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaIvaDocumento.MouseUp
        GrigliaIvaDocumento.ClearSelection()
    End Sub


    ''' <summary>
    ''' Unchecks the withholding flag on every row, then calls CalcolaTotali after the change.
    ''' </summary>
    Private Sub DeselezionaRitenute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselezionaRitenute.Click
        For K = 0 To Righe.RowCount - 1
            Righe.Rows(K).Cells(NumColRitenuta).Value = False
        Next
        CalcolaTotali()

    End Sub

    Private Sub SelezionaRitenute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaRitenute.Click
        For K = 0 To Righe.RowCount - 1
            ' Only rows with a non-zero quantity in column 3 are flagged. Blank or zero-quantity
            ' rows keep their current value.
            If ConvertiInNumero(Righe.Rows(K).Cells(3).Value) <> 0 Then Righe.Rows(K).Cells(NumColRitenuta).Value = True
        Next
        CalcolaTotali()

    End Sub

    ''' <summary>
    ''' Same pattern as the withholding buttons, applied to the Enasarco column.
    ''' </summary>
    Private Sub DeselezionaEnasarco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselezionaEnasarco.Click
        For K = 0 To Righe.RowCount - 1
            Righe.Rows(K).Cells(NumColEnasarco).Value = False
        Next
        CalcolaTotali()

    End Sub

    Private Sub SelezionaEnasarco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaEnasarco.Click
        For K = 0 To Righe.RowCount - 1
            If ConvertiInNumero(Righe.Rows(K).Cells(3).Value) <> 0 Then Righe.Rows(K).Cells(NumColEnasarco).Value = True
        Next
        CalcolaTotali()

    End Sub

    Private Sub DeselezionaEvaso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselezionaEvaso.Click
        For K = 0 To Righe.RowCount - 1
            ' An empty string marks the row as not fulfilled. ColoraFontCellaEvasi runs per row so
            ' each row's font follows the new value.
            Righe.Rows(K).Cells(NumColEvaso).Value = ""
            ColoraFontCellaEvasi(K)
        Next
    End Sub

    Private Sub SelezionaEvaso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaEvaso.Click
        For K = 0 To Righe.RowCount - 1
            If ConvertiInNumero(Righe.Rows(K).Cells(3).Value) <> 0 Then
                ' Copies the whole quantity into the fulfilled column, so a row of 5 becomes
                ' fulfilled for 5.
                Righe.Rows(K).Cells(NumColEvaso).Value = Righe.Rows(K).Cells(3).Value
                ColoraFontCellaEvasi(K)

            End If
        Next
    End Sub

    ''' <summary>
    ''' "Abilita" shows the articles panel. Any other value hides it and clears the search fields.
    ''' </summary>
    Public Sub AbilitaDisabilitaGroupBoxArticoli(ByVal CosaFare As String)


        ' The price list panel is hidden in both branches, so the two panels are never shown
        ' together by this method.
        If GroupBoxListinoInUso.Visible = True Then GroupBoxListinoInUso.Visible = False

        If CosaFare = "Abilita" Then
            GroupBoxArticoli.Location = GroupBox5.Location
            ' The width keeps a fixed margin against the form: a 1280-wide form gives 1051. The
            ' right anchor lets the panel stretch when the form resizes.
            GroupBoxArticoli.Size = New Size(Width - 1280 + 1051, 217)
            GroupBoxArticoli.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            GroupBoxArticoli.Visible = True
            TempoRegistrazione.Visible = False
            GroupBoxArticoli.Visible = True
            ApriMagazzino.Text = "Chiudi Elenco Articoli"
            GrigliaArticoli.Columns(0).Visible = False

        Else
            TempoRegistrazione.Visible = True
            ' Resets CliccatoF4 when the panel closes.
            CliccatoF4 = False
            GroupBoxArticoli.Visible = False
            ApriMagazzino.Text = "Apri Elenco Articoli"
            CodiceRic.Text = ""
            DescrizioneRic.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Rows are addressed by an index counted from the kit row, while Rows.Add appends at the end.
    ''' The indexes line up only when the kit row is the last row filled. When codes are shown,
    ''' components go below the kit row. When hidden, the first component overwrites the kit row
    ''' itself.
    ''' </summary>
    Public Sub InserisciArticoliCollegatiKIT(ByVal CodiceArticoloKIT As String, ByVal NumeroRigaArticoloKIT As Integer)
        Dim TipoDistinta As String
        Dim IncrementaNumRiga As Integer
        Dim NascondiCodiceEDescrizione As Boolean
        Dim NumRiga As Integer


        ' TipoDistinta chooses between stored component prices and price list lookups further
        ' down.
        TipoDistinta = TrovaDatiArticolo(CodiceArticoloKIT, "TipologiaPrezziDistinta")
        If Val(TrovaDatiDistintaBaseArticolo(CodiceArticoloKIT, "NascondiCodiceEDescrizioneKIT")) = 1 Then
            NascondiCodiceEDescrizione = True
        Else
            NascondiCodiceEDescrizione = False
        End If
        ' IncrementaNumRiga of 0 makes the first component overwrite the kit row. A value of 1
        ' starts writing on the row after it.
        If NascondiCodiceEDescrizione = True Then
            IncrementaNumRiga = 0
        Else
            IncrementaNumRiga = 1
        End If
        ' Components of this kit, sorted by Ordinamento. With no matches the loop is skipped.
        Dim LeggiTabella() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaDistintaBase").Select("CodiceArticoloComposto = '" & ConvertiInStringa(CodiceArticoloKIT) & "'", "Ordinamento")
        If LeggiTabella.Count > 0 Then
            For Each Dati As DataRow In LeggiTabella
                ' Example with the kit at row 4 and three components, codes shown: rows 5, 6 and 7
                ' are written. With codes hidden: rows 4, 5 and 6 are written.
                NumRiga = NumeroRigaArticoloKIT + IncrementaNumRiga
                If NascondiCodiceEDescrizione = False Then Righe.Rows.Add(1)
                Righe.Rows(NumRiga).Cells(0).Value = Dati("CodiceArticolo").ToString
                Righe.Rows(NumRiga).Cells(1).Value = Dati("DescrizioneArticolo").ToString
                Righe.Rows(NumRiga).Cells(2).Value = Dati("UMArticolo").ToString

                ' The per-kit quantity is multiplied by the entered quantity when that is
                ' non-zero, for example 2 per kit times 3 gives 6.
                If ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text) <> 0 Then
                    Righe.Rows(NumRiga).Cells(3).Value = FormatNumber((ConvertiInNumero(Dati("QuantitaArticolo").ToString) * ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text)), DecimaliQtaDocumento)
                Else
                    Righe.Rows(NumRiga).Cells(3).Value = FormatNumber(ConvertiInNumero(Dati("QuantitaArticolo").ToString), DecimaliQtaDocumento)
                End If

                Righe.Rows(NumRiga).Cells(9).Value = TrovaDatiArticolo(Dati("CodiceArticolo").ToString, "CodiceIva")


                ' Manual kits, and price-list kits whose component has no list, use the stored
                ' component price. Otherwise the price is looked up in the component's list.
                If TipoDistinta = "Manuali" Or (TipoDistinta = "Da Listino" And Dati("Listino") = "") Then
                    Righe.Rows(NumRiga).Cells(4).Value = FormatNumber(ConvertiInNumero(Dati("PrezzoArticolo").ToString), DecimaliPrezzoDocumento)
                Else
                    Righe.Rows(NumRiga).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(ConvertiInStringa(Dati("CodiceArticolo").ToString), ConvertiInStringa(Dati("Listino").ToString), False, ""), DecimaliPrezzoDocumento)
                End If

                ' A zero price is shown as a blank cell instead of 0.
                If ConvertiInNumeroPerDB(Righe.Rows(NumRiga).Cells(4).FormattedValue) = 0 Then Righe.Rows(NumRiga).Cells(4).Value = ""

                ' With prices including VAT, the net price is grossed up using the VAT code
                ' already placed in cell 9, so cell 9 must be filled before this step.
                If IvaInclusa.Checked Then
                    Righe.Rows(NumRiga).Cells(4).Value = FormatNumber(AggiungiIva(ConvertiInNumeroPerDB(Righe.Rows(NumRiga).Cells(4).FormattedValue), TrovaValoreCodiceIva(Righe.Rows(NumRiga).Cells(9).FormattedValue)), DecimaliPrezzoDocumento)
                End If


                Righe.Rows(NumRiga).Cells(7).Value = ""
                Righe.Rows(NumRiga).Cells(8).Value = ""

                ' The line total comes from TotaleRiga after the price and quantity are set, and
                ' is blanked when it is zero.
                Righe.Rows(NumRiga).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(NumRiga), g_DecimaliValuta)

                If ConvertiInNumero(Righe.Rows(NumRiga).Cells(NumColPrezzoTotale).Value) = 0 Then Righe.Rows(NumRiga).Cells(NumColPrezzoTotale).Value = ""

                Righe.Rows(NumRiga).Cells(NumColArticolo).Value = 1
                Righe.Rows(NumRiga).Cells(NumColCodiceMagazzino).Value = CodiceMagazzino.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzino.Text)

                ' In hidden mode a row is added after each component to make room for the next
                ' one. This leaves one extra row at the end.
                If NascondiCodiceEDescrizione = True Then Righe.Rows.Add(1)
                IncrementaNumRiga += 1
            Next

        End If
        If NascondiCodiceEDescrizione = True Then
            ' Removes that extra row added after the last component.
            Righe.Rows.RemoveAt(Righe.RowCount - 2)
        End If
    End Sub

End Class
