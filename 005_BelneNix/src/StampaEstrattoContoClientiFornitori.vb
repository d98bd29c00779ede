' Prints a payment situation report for customer and supplier records, with one report line per
' row of the local TabellaStampa table. When the report starts, it binds those rows through an OLE
' DB reader and builds a summary line of the filters set on
' F_SituazioneCompletaPagamentiAnagrafiche. Each time the page header is formatted, it is styled
' from the MySQL configuration row, and the footer gets the bank coordinates of the selected
' record. Detail formatting then colours every row, and ReportEnd releases both logo controls
' after printing.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Public Class StampaEstrattoContoClientiFornitori
    Dim sqlString As String
    ''' <summary>
    ''' Held at class level because it becomes the report's DataSource, and the report keeps reading
    ''' rows from it after ReportStart returns.
    ''' </summary>
    Dim reader As OleDbDataReader

    ''' <summary>
    ''' The Image is cleared before Dispose, so neither control still points at the shared
    ''' g_LogoAzienda image that the next ReportStart assigns again.
    ''' </summary>
    Private Sub StampaSituazionePagamenti_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()
    End Sub
    Private Sub StampaSituazionePagamenti_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' This instance is replaced by the command built further down, so only that second command
        ' runs.
        Dim Comando As New OleDb.OleDbCommand
        ' Errors while assigning the logo are ignored so the report still starts. "On Error GoTo
        ' 0" below restores normal handling, so a failure of the data query is raised.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        ' Exactly one of the two logo controls is left visible: LogoFull when g_LogoFullAzienda is
        ' True, otherwise Logo.
        If g_LogoFullAzienda = True Then
            LogoFull.Image = g_LogoAzienda
            LogoFull.Visible = True
            Logo.Visible = False
        Else
            Logo.Image = g_LogoAzienda
            Logo.Visible = True
            LogoFull.Visible = False
        End If
        On Error GoTo 0
        ' Printed lines follow the Indice order of TabellaStampa.
        sqlString = "Select * FROM TabellaStampa ORDER BY Indice"
        Comando = New OleDb.OleDbCommand(sqlString, ConnessioneDBL)
        reader = Comando.ExecuteReader()
        Me.DataSource = reader
        ' Riga1 collects up to three filter parts, joined by " - " once it holds text. Example:
        ' name "X", invalid date, Agente "A1" gives "Anagrafica: X - Agente: A1"; only Agente "A1"
        ' gives "Agente: A1".
        If Trim(F_SituazioneCompletaPagamentiAnagrafiche.RagioneSociale.Text) <> "" Then
            Riga1.Text = "Anagrafica: " & F_SituazioneCompletaPagamentiAnagrafiche.RagioneSociale.Text
        End If

        ' Date text that IsDateCris rejects adds no part to Riga1.
        If IsDateCris(F_SituazioneCompletaPagamentiAnagrafiche.SituazioneAl.Text) = True Then
            If Riga1.Text = "" Then
                Riga1.Text = "Situazione al: " & F_SituazioneCompletaPagamentiAnagrafiche.SituazioneAl.Text
            Else
                Riga1.Text = Riga1.Text & " - Situazione al: " & F_SituazioneCompletaPagamentiAnagrafiche.SituazioneAl.Text
            End If
        End If
        ' Unlike the name, Agente is compared without Trim, so a value of only spaces still adds a
        ' part.
        If F_SituazioneCompletaPagamentiAnagrafiche.Agente.Text <> "" Then
            If Riga1.Text = "" Then
                Riga1.Text = "Agente: " & F_SituazioneCompletaPagamentiAnagrafiche.Agente.Text
            Else
                Riga1.Text = Riga1.Text & " - Agente: " & F_SituazioneCompletaPagamentiAnagrafiche.Agente.Text
            End If
        End If

        LabelDataDiStampa.Text = "Data di Stampa: " & Now
    End Sub

    ''' <summary>
    ''' Runs each time the page header is formatted and re-reads the configuration on every run.
    ''' Only the first row returned with indice &gt; 0 is used.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        Dim Comando As New MySqlCommand

        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB


        Dim Lettore As MySql.Data.MySqlClient.MySqlDataReader
        Lettore = Comando.ExecuteReader
        ' The reads after this block also use the row read here, so the configuration query must
        ' return at least one row.
        If (Lettore.HasRows) Then
            Lettore.Read()
            ' A value of 0 hides Logo and moves every header text and the line to the left edge at
            ' 0.1; otherwise Logo is placed at 0.1. LogoFull is not touched here.
            If Lettore("VisualizzaLogoInStampa") = 0 Then
                Logo.Visible = False
                Intestazione_RagioneSociale.Left = 0.1
                LineaIntestazione.Left = 0.1
                Intestazione_Riga1.Left = 0.1
                Intestazione_Riga2.Left = 0.1
                Intestazione_Riga3.Left = 0.1
                Intestazione_Riga4.Left = 0.1
                Intestazione_Riga5.Left = 0.1
            Else
                Logo.Left = 0.1
                Logo.Visible = True
            End If
            ' When the header is off, every header text control and the line are hidden instead of
            ' being filled.
            If Lettore("VisualizzaIntestazioneInStampa") = 1 Then
                Intestazione_RagioneSociale.Text = Lettore("RagioneSociale")

                ' With fields A, C, M, P and N, the line reads "A - C M (P) - N".
                Intestazione_Riga1.Text = Lettore("Indirizzo") & " - " & Lettore("Cap") & " " & Lettore("Comune") & " (" & Lettore("Provincia") & ") - " & Lettore("Nazione")
                ' With g_PIvaConIT the "IT" prefix is joined directly to the number, for example
                ' "P.Iva IT123".
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & Lettore("PIva") & " - C.F. " & Lettore("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & Lettore("PIva") & " - C.F. " & Lettore("CodiceFiscale")
                End If

                Intestazione_Riga3.Text = Lettore("Riga1")
                Intestazione_Riga4.Text = Lettore("Riga2")
                Intestazione_Riga5.Text = Lettore("Riga3")
            Else
                Intestazione_RagioneSociale.Visible = False
                LineaIntestazione.Visible = False
                Intestazione_Riga1.Visible = False
                Intestazione_Riga2.Visible = False
                Intestazione_Riga3.Visible = False
                Intestazione_Riga4.Visible = False
                Intestazione_Riga5.Visible = False
            End If
        End If
        ' The whole page header is hidden only when the logo, full logo and header flags are all
        ' 0.
        If Lettore("VisualizzaLogoInStampa") = 0 And Lettore("LogoFull") = 0 And Lettore("VisualizzaIntestazioneInStampa") = 0 Then
            PageHeader1.Visible = False
        End If

        ' Only the R column is checked for null; when it is null the line falls back to RGB (0, 0,
        ' 192).
        If IsDBNull(Lettore("ColoreLineaIntestazioneR")) = False Then
            LineaIntestazione.LineColor = Color.FromArgb(Lettore("ColoreLineaIntestazioneR"), Lettore("ColoreLineaIntestazioneG"), Lettore("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If
        ' Only when the header is shown does VisualizzaLineaInStampa decide the line; otherwise
        ' the line stays hidden from the branch above.
        If Lettore("VisualizzaIntestazioneInStampa") = 1 Then
            LineaIntestazione.Visible = Converti10(Lettore("VisualizzaLineaInStampa"))
        End If

        ' Bold is the starting style, and the four checks below override it for each 0/1
        ' combination of italic and bold. Example: both flags 1 gives Bold Or Italic. Values other
        ' than 0 or 1 leave Bold in place.
        Intestazione_RagioneSociale.Font = New Font(Lettore("FontRagioneSociale").ToString, Lettore("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        If Lettore("RagioneSocialeInCorsivo") = 0 And Lettore("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(Lettore("FontRagioneSociale").ToString, Lettore("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If Lettore("RagioneSocialeInCorsivo") = 1 And Lettore("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(Lettore("FontRagioneSociale").ToString, Lettore("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If Lettore("RagioneSocialeInCorsivo") = 0 And Lettore("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(Lettore("FontRagioneSociale").ToString, Lettore("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If Lettore("RagioneSocialeInCorsivo") = 1 And Lettore("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(Lettore("FontRagioneSociale").ToString, Lettore("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(Lettore("ColoreRagioneSocialeR"), Lettore("ColoreRagioneSocialeG"), Lettore("ColoreRagioneSocialeB"))

        ' Same pattern for the five address lines, but the starting style is Regular, so
        ' unexpected flag values leave them Regular.
        Intestazione_Riga1.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        If Lettore("RigheInCorsivo") = 0 And Lettore("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If
        If Lettore("RigheInCorsivo") = 1 And Lettore("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If
        If Lettore("RigheInCorsivo") = 0 And Lettore("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If
        If Lettore("RigheInCorsivo") = 1 And Lettore("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(Lettore("FontRighe").ToString, Lettore("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        Intestazione_Riga1.ForeColor = Color.FromArgb(Lettore("ColoreRigheR"), Lettore("ColoreRigheG"), Lettore("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(Lettore("ColoreRigheR"), Lettore("ColoreRigheG"), Lettore("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(Lettore("ColoreRigheR"), Lettore("ColoreRigheG"), Lettore("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(Lettore("ColoreRigheR"), Lettore("ColoreRigheG"), Lettore("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(Lettore("ColoreRigheR"), Lettore("ColoreRigheG"), Lettore("ColoreRigheB"))
        ' Closed before anything else runs on ConnessioneDB, because a MySqlConnection allows only
        ' one open reader at a time.
        Lettore.Close()


        ' Val returns 0 for empty or non-numeric text, so no footer lookup is made then. The match
        ' is searched in the in-memory DataSetGenericoDiAppoggio, not in the database.
        If Val(F_SituazioneCompletaPagamentiAnagrafiche.IndiceAnagrafica.Text) > 0 Then
            Dim MiaRiga() As DataRow
            Dim RigaP As DataRow
            MiaRiga = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(F_SituazioneCompletaPagamentiAnagrafiche.IndiceAnagrafica.Text))
            If MiaRiga.Count > 0 Then
                For Each RigaP In MiaRiga
                    ' The footer is made visible only when the record has a bank code; otherwise
                    ' its visibility is left as it is.
                    If Trim(RigaP("CodiceBancaAssociata").ToString) <> "" Then
                        ReportFooter1.Visible = True
                        Dim MiaRiga2() As DataRow
                        Dim RigaP2 As DataRow
                        ' The code is passed through ConvertiInStringa before it is quoted inside
                        ' the DataTable.Select filter expression.
                        MiaRiga2 = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Select("Codice = '" & ConvertiInStringa(Trim(RigaP("CodiceBancaAssociata").ToString)) & "'")
                        If MiaRiga2.Count > 0 Then
                            For Each RigaP2 In MiaRiga2
                                ' Optional parts are appended only when not blank. Example: bank
                                ' B, agency G, Iban I, empty Bic gives "Banca: B  -  G Iban: I".
                                CoordinateBancarie.Text = "Banca: " & Trim(RigaP2("Banca").ToString)
                                If Trim(RigaP2("Agenzia").ToString) <> "" Then
                                    CoordinateBancarie.Text = CoordinateBancarie.Text & "  -  " & Trim(RigaP2("Agenzia").ToString)
                                End If
                                If Trim(RigaP2("Iban").ToString) <> "" Then
                                    CoordinateBancarie.Text = CoordinateBancarie.Text & " Iban: " & Trim(RigaP2("Iban").ToString)
                                End If
                                If Trim(RigaP2("Bic").ToString) <> "" Then
                                    CoordinateBancarie.Text = CoordinateBancarie.Text & "  -  BIC: " & Trim(RigaP2("Bic").ToString)
                                End If
                                ' Only the first matching bank is printed.
                                Exit For
                            Next
                        End If
                    End If
                    ' Only the first record matching Indice is used, whether or not it has a bank.
                    Exit For
                Next
            End If
        End If


    End Sub

    ''' <summary>
    ''' A RigaRagioneSociale of "1" marks a heading row: bold 9pt Arial with Shape1 shown. Other
    ''' rows get regular 8pt with no shape.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        If RigaRagioneSociale.Text = "1" Then
            Descrizione1.Font = New Font("Arial", 9, FontStyle.Bold)
            Shape1.Visible = True
        Else
            Descrizione1.Font = New Font("Arial", 8, FontStyle.Regular)
            Shape1.Visible = False
        End If
        ' This branch sets only Dare and Avere. Residuo and Pagato keep the colour set for the
        ' previous detail row, because the same controls are reused for every row.
        If Colora.Text = "si" Then
            Dare.ForeColor = Color.Red
            Avere.ForeColor = Color.Green
        Else
            ' A Dare of dashes marks a row without amounts, and its four amount fields are drawn
            ' in lighter DarkGray instead of DimGray.
            If Dare.Text = "---------------" Then
                Dare.ForeColor = Color.DarkGray
                Avere.ForeColor = Color.DarkGray
                Residuo.ForeColor = Color.DarkGray
                Pagato.ForeColor = Color.DarkGray
            Else
                Dare.ForeColor = Color.DimGray
                Avere.ForeColor = Color.DimGray
                Residuo.ForeColor = Color.DimGray
                Pagato.ForeColor = Color.DimGray
            End If
        End If
    End Sub

    ''' <summary>
    ''' The page footer and both group headers get no formatting at run time; they print as laid out
    ''' in the designer.
    ''' </summary>
    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format

    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format

    End Sub
End Class
