' Produces an ActiveReports report of the document rows belonging to one job, either row by row in
' date order or summed per article code. At report start it opens a private MySQL connection,
' builds the query from the options on F_Commessa, and binds the open data reader as the data
' source. The connection is closed only at report end, so the reader stays readable for the whole
' run. Each detail band then builds its reference text, computes the discounted unit price and
' blanks zero quantities.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports MySql.Data.MySqlClient

Public Class SRCommesseArticoli

    Private sqlString As String
    Private reader As MySqlDataReader
    ''' <summary>
    ''' Owned by this report: opened in ReportStart and closed in ReportEnd, and the reader needs it
    ''' open in between.
    ''' </summary>
    Private ConnessioneDBTMP As New MySqlConnection

    Private Sub SRCommesseArticoli_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()
        Dim cmd As MySqlCommand


        ' The ungrouped query returns document header fields plus every row column. The grouped
        ' query takes MIN of descriptive and price columns and SUM of the four quantity columns
        ' per code, so the MIN values of one code may come from different rows.
        If F_Commessa.RaggruppaPerCodice.Checked = False Then
            ' Val returns 0 for empty or non-numeric text, so a blank job index filters on job 0.
            sqlString = "Select TabellaDocumenti.TipoDocumento, TabellaDocumenti.NumeroDocumento, TabellaDocumenti.SerieDocumento, TabellaDocumenti.DataDocumento, TabellaRighe.* From (TabellaDocumenti INNER JOIN TabellaRighe ON TabellaRighe.IndiceDocumento = TabellaDocumenti.Indice) INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento Where TabellaDocumenti.IndiceCommessa = " & Val(F_Commessa.IndiceCommessa.Text)
        Else

            sqlString = "Select MIN(TabellaRighe.Codice) as Codice, MIN(TabellaRighe.Descrizione255) as Descrizione255, MIN(TabellaRighe.UM) as UM, MIN(TabellaRighe.PrezzoUnitario) as PrezzoUnitario, MIN(TabellaRighe.Sconto1) as Sconto1, MIN(TabellaRighe.Sconto2) as Sconto2, MIN(TabellaRighe.CodiceIva) as CodiceIva, MIN(TabellaRighe.Imponibile) as Imponibile, SUM(TabellaRighe.Scarica) as Scarica, SUM(TabellaRighe.Carica) as Carica, SUM(TabellaRighe.OrdinaPerCliente) as OrdinaPerCliente, SUM(TabellaRighe.OrdinaAFornitore) as OrdinaAFornitore From (TabellaDocumenti INNER JOIN TabellaRighe ON TabellaRighe.IndiceDocumento = TabellaDocumenti.Indice) INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento Where TabellaDocumenti.IndiceCommessa = " & Val(F_Commessa.IndiceCommessa.Text)

        End If

        If F_Commessa.SoloArticoli.Checked = True Then
            sqlString = sqlString & " and TabellaRighe.Articolo = 1 "
        End If

        ' This repeats the Articolo filter and also keeps only document types that load, unload or
        ' order stock. If both boxes are checked, the duplicate condition does not change the
        ' result.
        If F_Commessa.SoloArticoliMovimentati.Checked = True Then
            sqlString = sqlString & " and TabellaRighe.Articolo = 1 and (TabellaParametriDocumenti.CaricaMagazzino = 1 or TabellaParametriDocumenti.ScaricaMagazzino = 1 or TabellaParametriDocumenti.OrdinaAFornitoreMagazzino = 1 or TabellaParametriDocumenti.OrdinaDaClienteMagazzino = 1 )"
        End If

        ' The same trimmed test decides whether the placeholder is added here and whether the
        ' parameter is bound below, so the two must stay matched.
        If Trim(F_Commessa.CodiceArticolo.Text) <> "" Then
            sqlString = sqlString & " and TabellaRighe.Codice = @CodiceArticolo "
        End If

        ' The cutoff is inclusive: documents dated on or before the given day are kept.
        If IsDateCris(F_Commessa.SituazioneAl.Text) Then
            sqlString = sqlString & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(CStr(DateValue(F_Commessa.SituazioneAl.Text))) & "' "
        End If

        ' Filters are appended to the WHERE clause, so ORDER BY or GROUP BY must be appended after
        ' all of them.
        If F_Commessa.RaggruppaPerCodice.Checked = False Then
            sqlString = sqlString & " ORDER BY TabellaDocumenti.DataDocumento, TabellaDocumenti.Indice, TabellaRighe.Indice "
        Else

            sqlString = sqlString & " GROUP BY Codice  ORDER BY Codice "

        End If
        cmd = New MySqlCommand(sqlString, ConnessioneDBTMP)
        If Trim(F_Commessa.CodiceArticolo.Text) <> "" Then
            cmd.Parameters.AddWithValue("@CodiceArticolo", Trim(F_Commessa.CodiceArticolo.Text))
        End If
        ' The reader is not consumed here; the report engine pulls rows from it while generating
        ' pages.
        reader = cmd.ExecuteReader
        Me.DataSource = reader

        ' Grouped rows have no document header columns, so those fields are unbound, the reference
        ' line is hidden and the detail band is shortened.
        If F_Commessa.RaggruppaPerCodice.Checked = True Then
            Detail1.Height = 0.2
            Riferimento.Visible = False

            Me.TipoDocumento.DataField = ""
            Me.NumeroDocumento.DataField = ""
            Me.SerieDocumento.DataField = ""
            Me.DataDocumento.DataField = ""
        Else
            Me.TipoDocumento.DataField = "TipoDocumento"
            Me.NumeroDocumento.DataField = "NumeroDocumento"
            Me.SerieDocumento.DataField = "SerieDocumento"
            Me.DataDocumento.DataField = "DataDocumento"
        End If

    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        If F_Commessa.RaggruppaPerCodice.Checked = False Then
            ' For type "DDT", number "15" and series "B" this gives "   »  DDT n° 15B del "
            ' followed by the short date.
            Riferimento.Text = "   »  " & TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & FormatDateTime(CDate(DataDocumento.Text), DateFormat.ShortDate)
        End If

        ' The unit price uses the row's Imponibile reduced by both discounts through
        ' CalcolaSconto, rounded to the price decimals setting.
        ImponibileUnitario.Text = FormatNumber(CalcolaSconto(ConvertiInNumero(Imponibile.Text), ConvertiInNumero(Sconto1.Text), ConvertiInNumero(Sconto2.Text)), g_DecimaliPrezzo)
        ' Zero amounts print as blank so that only meaningful values show. Totale uses currency
        ' decimals, while the quantity fields below use the quantity decimals.
        If ConvertiInNumero(Totale.Text) <> 0 Then
            Totale.Text = FormatNumber(ConvertiInNumero(Totale.Text), g_DecimaliValuta)
        Else
            Totale.Text = ""
        End If

        If ConvertiInNumero(Scarica.Text) <> 0 Then
            Scarica.Text = FormatNumber(ConvertiInNumero(Scarica.Text), g_DecimaliQta)
        Else
            Scarica.Text = ""
        End If

        If ConvertiInNumero(Carica.Text) <> 0 Then
            Carica.Text = FormatNumber(ConvertiInNumero(Carica.Text), g_DecimaliQta)
        Else
            Carica.Text = ""
        End If

        If ConvertiInNumero(OrdinaPerCliente.Text) <> 0 Then
            OrdinaPerCliente.Text = FormatNumber(ConvertiInNumero(OrdinaPerCliente.Text), g_DecimaliQta)
        Else
            OrdinaPerCliente.Text = ""
        End If

        ' In grouped mode these quantities are the per-code sums from the query, and they are
        ' blanked when the total is zero.
        If ConvertiInNumero(OrdinaAFornitore.Text) <> 0 Then
            OrdinaAFornitore.Text = FormatNumber(ConvertiInNumero(OrdinaAFornitore.Text), g_DecimaliQta)
        Else
            OrdinaAFornitore.Text = ""
        End If


    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format


    End Sub

End Class
