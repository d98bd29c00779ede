' Builds a VAT register summary report from MySQL. When the report starts, it assembles a query
' that totals taxable amounts and tax per VAT code, split-payment flag and exigibility, filtered
' by the settlement year and optionally by month or quarter read from F_RegistroIva. It then binds
' the open reader as the report's data source. Each detail row gets a printed description plus
' currency and percent formatting, and the connection opened at start is closed when the report
' ends.
Imports MySql.Data.MySqlClient


Public Class SRRiepilogoRegistroIva
    Public Sub New()
        MyBase.New()
        '
        'Required by the Winform Windows Form Designer
        '
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' These fields are shared between the ReportStart and ReportEnd handlers, so the connection
    ''' stays open while the report reads rows from the reader.
    ''' </summary>
    Dim sqlString As String
    Dim reader As MySqlDataReader
    Dim ConnessioneDBTMP As New MySqlConnection
    Dim i As Integer


    ''' <summary>
    ''' Runs after all rows have been consumed. Closing the connection here rather than in
    ''' ReportStart keeps the reader usable while the report is rendered.
    ''' </summary>
    Private Sub SRRiepilogoRegistroIva_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        ' MIN over Valore and SplitPayment satisfies the grouping. SplitPayment is itself a GROUP
        ' BY column, so its MIN is simply that group's value.
        sqlString = "Select TabellaIvaDelDocumento.Codice, TabellaIvaDelDocumento.EsigibilitaIva, MIN(TabellaIvaDelDocumento.Valore) as PrimoDiValore, Sum(TabellaIvaDelDocumento.ImpostaPerRegistroIva) as SommaDiImporto, MIN(TabellaDocumenti.SplitPayment) as SplitPayment, Sum(TabellaIvaDelDocumento.ImponibilePerRegistroIva) as SommaDiImponibile " & _
        "FROM ((TabellaDocumenti INNER JOIN TabellaIvaDelDocumento ON TabellaIvaDelDocumento.IndiceDocumento = TabellaDocumenti.Indice) INNER JOIN TabellaLiquidazioneIva ON TabellaLiquidazioneIva.IndiceDocumento = TabellaIvaDelDocumento.IndiceDocumento) "

        ' Exactly one of the three branches adds the WHERE clause, chosen by
        ' g_QuerySelezioneReport. Any other value leaves the query unfiltered, so it totals all
        ' rows. Val returns 0 for non-numeric year text, and a year of 0 yields no rows.
        If g_QuerySelezioneReport = "VENDITE" Then
            sqlString = sqlString & "WHERE Year(TabellaLiquidazioneIva.DataLiquidazioneIva) = " & Val(F_RegistroIva.Anno.Text) & " and TabellaLiquidazioneIva.Tipo = 'Vendita' "
            ' If both Mensile and Trimestrale are checked, both month conditions are appended and
            ' combined with AND. A quarter text matching none of the four labels adds no month
            ' filter.
            If F_RegistroIva.Mensile.Checked Then
                sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) = " & ConvertiMeseInNumero(F_RegistroIva.Mese.Text) & " "
            End If
            If F_RegistroIva.Trimestrale.Checked = True Then
                If F_RegistroIva.Trimestre.Text = "1° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 1 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 3 "
                End If
                If F_RegistroIva.Trimestre.Text = "2° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 4 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 6 "
                End If
                If F_RegistroIva.Trimestre.Text = "3° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 7 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 9 "
                End If
                If F_RegistroIva.Trimestre.Text = "4° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 10 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 12 "
                End If
            End If
        End If

        ' Same period filtering as the sales branch, but restricted to purchase settlements.
        If g_QuerySelezioneReport = "ACQUISTI" Then
            sqlString = sqlString & "WHERE Year(TabellaLiquidazioneIva.DataLiquidazioneIva) = " & Val(F_RegistroIva.Anno.Text) & " and  TabellaLiquidazioneIva.Tipo = 'Acquisto' "
            If F_RegistroIva.Mensile.Checked Then
                sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) = " & ConvertiMeseInNumero(F_RegistroIva.Mese.Text) & " "
            End If
            If F_RegistroIva.Trimestrale.Checked = True Then
                If F_RegistroIva.Trimestre.Text = "1° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 1 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 3 "
                End If
                If F_RegistroIva.Trimestre.Text = "2° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 4 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 6 "
                End If
                If F_RegistroIva.Trimestre.Text = "3° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 7 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 9 "
                End If
                If F_RegistroIva.Trimestre.Text = "4° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 10 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 12 "
                End If
            End If
        End If

        ' Same period filtering again, restricted to receipts (Corrispettivo) settlements.
        If g_QuerySelezioneReport = "CORRISPETTIVI" Then
            sqlString = sqlString & "WHERE Year(TabellaLiquidazioneIva.DataLiquidazioneIva) = " & Val(F_RegistroIva.Anno.Text) & " and  TabellaLiquidazioneIva.Tipo = 'Corrispettivo' "
            If F_RegistroIva.Mensile.Checked Then
                sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) = " & ConvertiMeseInNumero(F_RegistroIva.Mese.Text) & " "
            End If
            If F_RegistroIva.Trimestrale.Checked = True Then
                If F_RegistroIva.Trimestre.Text = "1° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 1 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 3 "
                End If
                If F_RegistroIva.Trimestre.Text = "2° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 4 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 6 "
                End If
                If F_RegistroIva.Trimestre.Text = "3° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 7 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 9 "
                End If
                If F_RegistroIva.Trimestre.Text = "4° Trimestre" Then
                    sqlString = sqlString & " and month(TabellaLiquidazioneIva.DataLiquidazioneIva) >= 10 and month(TabellaLiquidazioneIva.DataLiquidazioneIva) <= 12 "
                End If
            End If
        End If

        ' One output row per combination of code, split-payment flag and exigibility. The same VAT
        ' code can therefore appear on several rows.
        sqlString = sqlString & " GROUP BY TabellaIvaDelDocumento.Codice, TabellaDocumenti.SplitPayment, TabellaIvaDelDocumento.EsigibilitaIva "

        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()

        Dim ComandoDB As New MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = ComandoDB.ExecuteReader()

        ' The data reader is forward-only, so the report walks the grouped rows once, in the order
        ' MySQL returns them.
        Me.DataSource = reader


    End Sub




    Private Sub PageHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    ''' <summary>
    ''' Runs once per grouped row, after the bound fields have been filled from the reader.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

        Dim DummyPercentuale As Double

        ' A deduction percentage below 100 is added to the printed description. For example, 40
        ' gives "<description> detr. al 40% ", while 100 or more leaves the description alone.
        DummyPercentuale = TrovaPercentualeDetrazioneCodiceIva(Codice.Text)
        If DummyPercentuale < 100 Then
            DicituraInStampa.Text = TrovaDicituraInStampaCodiceIva(Codice.Text) & " detr. al " & DummyPercentuale & "% "
        Else
            DicituraInStampa.Text = TrovaDicituraInStampaCodiceIva(Codice.Text)
        End If

        ' A split-payment flag of 1 marks the row as split payment. Otherwise the exigibility
        ' value is shown in parentheses. In both cases the note is added only when the tax amount
        ' is positive, so zero-tax rows carry no note.
        If Val(SplitPayment.Text) = 1 Then

            If ConvertiInNumero(Imposta.Text) > 0 Then
                DicituraInStampa.Text = DicituraInStampa.Text & " (""Split Payment"")"
            End If

        Else

            If ConvertiInNumero(Imposta.Text) > 0 Then
                DicituraInStampa.Text = DicituraInStampa.Text & " (es. " & Esigibilita.Text & ")"
            End If

        End If


        ' Amounts are reformatted only after the checks above, because those checks must read
        ' Imposta as a bare number before " €" is appended. FormatNumber uses g_DecimaliValuta
        ' decimals and the current culture's separators.
        Imponibile.Text = FormatNumber(ConvertiInNumero(Imponibile.Text), g_DecimaliValuta) & " €"
        Imposta.Text = FormatNumber(ConvertiInNumero(Imposta.Text), g_DecimaliValuta) & " €"

        ' Valore carries the group's minimum rate from the query and is printed with a percent
        ' sign.
        Valore.Text = Valore.Text & " %"

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

    End Sub


End Class
