' Prints the complete payments situation as an ActiveReports report, taking its rows from the
' local TabellaStampa table and its heading from the MySQL configuration table. ReportStart sets
' the logo, opens the OleDb reader that becomes the report's data source, writes the filter
' description taken from the F_SituazioneCompletaPagamentiDocumenti form, and sets PrimaRiga.
' PageHeader1_Format styles the company heading each time the page header is formatted.
' Detail1_Format styles each printed row and copies the totals from the same form. ReportEnd
' releases the logo controls, and PrimaRiga is the state shared between ReportStart and
' Detail1_Format.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Public Class StampaSituazionePagamenti

    ''' <summary>
    ''' sqlString holds the print query. reader is kept at class level because it is assigned as the
    ''' report's DataSource, and the report reads its rows from it after ReportStart returns.
    ''' </summary>
    Dim sqlString As String
    Dim reader As OleDbDataReader


    ''' <summary>
    ''' The images are detached before the controls are disposed, so the picture taken from
    ''' g_LogoAzienda is no longer referenced by these controls when they go away.
    ''' </summary>
    Private Sub StampaSituazionePagamenti_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()
    End Sub

    Private Sub StampaSituazionePagamenti_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim Comando As New OleDbCommand
        'Carica immagine loghi
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        ' Only one of the two picture controls is shown. LogoFull is used when g_LogoFullAzienda
        ' is set and Logo otherwise, and both take the same g_LogoAzienda image.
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
        ' The whole print table is read on ConnessioneDBL ordered by Indice, so the printed order
        ' of rows follows Indice. The Documento separator logic in Detail1_Format relies on that
        ' order.
        sqlString = "Select * FROM TabellaStampa ORDER BY Indice"
        Dim comd As OleDbCommand
        comd = New OleDbCommand(sqlString, ConnessioneDBL)
        reader = comd.ExecuteReader()
        Me.DataSource = reader

        ' Riga1 describes the filter. With Anno "A" and Mese "M" it reads "Anno: A - Mese: M". The
        ' Trimestre text is appended with no label, so it is printed exactly as the form shows it.
        Riga1.Text = "Anno: " & F_SituazioneCompletaPagamentiDocumenti.Anno.Text
        If F_SituazioneCompletaPagamentiDocumenti.Mese.Text <> "" Then
            Riga1.Text = Riga1.Text & " - Mese: " & F_SituazioneCompletaPagamentiDocumenti.Mese.Text
        End If
        If F_SituazioneCompletaPagamentiDocumenti.Trimestre.Text <> "" Then
            Riga1.Text = Riga1.Text & " - " & F_SituazioneCompletaPagamentiDocumenti.Trimestre.Text
        End If
        Dim TipoAna As String
        ' The party type is looked up only when a code is entered. With an empty code TipoAna
        ' stays empty, and Riga2 keeps its designed state.
        If F_SituazioneCompletaPagamentiDocumenti.CodiceRagioneSociale.Text <> "" Then
            TipoAna = TrovaTipoAnagrafica(F_SituazioneCompletaPagamentiDocumenti.CodiceRagioneSociale.Text)
        Else
            TipoAna = ""
        End If
        If TipoAna <> "" Then
            Riga2.Visible = True
            ' The group header is made taller so the second line fits beneath Riga1.
            GroupHeader2.Height = 0.67
            Riga2.Text = TipoAna & ": " & F_SituazioneCompletaPagamentiDocumenti.RagioneSociale.Text
        End If
        ' PrimaRiga is reset here so that the first detail row of the report does not draw a
        ' separator line.
        PrimaRiga = True
    End Sub

    ''' <summary>
    ''' The configuration is queried on the shared MySQL connection every time the page header
    ''' formats. Only the first row with indice &gt; 0 is used. The shared g_Comando variable is
    ''' overwritten with the query text.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        Dim QTesto As New MySqlCommand
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        QTesto.CommandText = g_Comando

        QTesto.Connection = ConnessioneDB

        Dim QTReader As MySqlDataReader
        QTReader = QTesto.ExecuteReader
        ' The logo placement and heading text blocks are applied only when a configuration row is
        ' returned.
        If QTReader.HasRows Then
            QTReader.Read()
            ' A value of 0 hides Logo and moves every heading control to left 0.1 to take over its
            ' space. Any other value pins Logo at 0.1. LogoFull is not touched here.
            If QTReader("VisualizzaLogoInStampa") = 0 Then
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

            ' A value of 1 fills the heading with the company data. Any other value hides all
            ' heading controls and the line.
            If QTReader("VisualizzaIntestazioneInStampa") = 1 Then
                Intestazione_RagioneSociale.Text = QTReader("RagioneSociale")
                Intestazione_Riga1.Text = QTReader("Indirizzo") & " - " & QTReader("Cap") & " " & QTReader("Comune") & " (" & QTReader("Provincia") & ") - " & QTReader("Nazione")
                ' When g_PIvaConIT is set, "IT" is prefixed to the VAT number, giving "P.Iva IT"
                ' followed by the number.
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & QTReader("PIva") & " - C.F. " & QTReader("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & QTReader("PIva") & " - C.F. " & QTReader("CodiceFiscale")
                End If

                Intestazione_Riga3.Text = QTReader("Riga1")
                Intestazione_Riga4.Text = QTReader("Riga2")
                Intestazione_Riga5.Text = QTReader("Riga3")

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

        ' The page header is hidden only when the logo, LogoFull and heading flags are all 0. VB's
        ' And does not short-circuit, so all three columns are read.
        If QTReader("VisualizzaLogoInStampa") = 0 And QTReader("LogoFull") = 0 And QTReader("VisualizzaIntestazioneInStampa") = 0 Then
            PageHeader1.Visible = False
        End If
        ' Only the red column is checked for null. When it has a value, the green and blue columns
        ' are converted with it. A null red column falls back to the fixed colour (0, 0, 192).
        If IsDBNull(QTReader("ColoreLineaIntestazioneR")) = False Then
            LineaIntestazione.LineColor = Color.FromArgb(CInt(QTReader("ColoreLineaIntestazioneR")), CInt(QTReader("ColoreLineaIntestazioneG")), CInt(QTReader("ColoreLineaIntestazioneB")))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If
        ' Line visibility follows VisualizzaLineaInStampa, converted by Converti10, only when the
        ' heading is shown. Otherwise the line stays hidden from the block above.
        If QTReader("VisualizzaIntestazioneInStampa") = 1 Then
            LineaIntestazione.Visible = Converti10(QTReader("VisualizzaLineaInStampa"))
        End If
        ' The company name font starts as bold and is then replaced by the matching italic/bold
        ' combination. For example, Corsivo 1 with Grassetto 0 gives Italic. Flag values other
        ' than 0 or 1 keep the bold default.
        Intestazione_RagioneSociale.Font = New System.Drawing.Font(QTReader("FontRagioneSociale").ToString(), CSng(QTReader("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Bold)
        If QTReader("RagioneSocialeInCorsivo") = 0 And QTReader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New System.Drawing.Font(QTReader("FontRagioneSociale").ToString(), CSng(QTReader("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Regular)
        End If
        If QTReader("RagioneSocialeInCorsivo") = 1 And QTReader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New System.Drawing.Font(QTReader("FontRagioneSociale").ToString(), CSng(QTReader("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Italic)
        End If
        If QTReader("RagioneSocialeInCorsivo") = 0 And QTReader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New System.Drawing.Font(QTReader("FontRagioneSociale").ToString(), CSng(QTReader("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Bold)
        End If
        If QTReader("RagioneSocialeInCorsivo") = 1 And QTReader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New System.Drawing.Font(QTReader("FontRagioneSociale").ToString(), CSng(QTReader("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Bold Or FontStyle.Italic)
        End If
        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(CInt(QTReader("ColoreRagioneSocialeR")), CInt(QTReader("ColoreRagioneSocialeG")), CInt(QTReader("ColoreRagioneSocialeB")))

        ' The five heading rows share one font face and size and start as Regular. The four flag
        ' combinations below override the style in the same way as for the company name.
        Intestazione_Riga1.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        Intestazione_Riga2.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        Intestazione_Riga3.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        Intestazione_Riga4.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        Intestazione_Riga5.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        If QTReader("RigheInCorsivo") = 0 And QTReader("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione_Riga2.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione_Riga3.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione_Riga4.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione_Riga5.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        End If
        If QTReader("RigheInCorsivo") = 1 And QTReader("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
            Intestazione_Riga2.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
            Intestazione_Riga3.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
            Intestazione_Riga4.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
            Intestazione_Riga5.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
        End If
        If QTReader("RigheInCorsivo") = 0 And QTReader("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
            Intestazione_Riga2.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
            Intestazione_Riga3.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
            Intestazione_Riga4.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
            Intestazione_Riga5.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
        End If
        If QTReader("RigheInCorsivo") = 1 And QTReader("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New System.Drawing.Font(QTReader("FontRighe").ToString(), CSng(QTReader("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
        End If
        ' All five heading rows get the same RGB colour from the ColoreRighe columns.
        Intestazione_Riga1.ForeColor = Color.FromArgb(CInt(QTReader("ColoreRigheR")), CInt(QTReader("ColoreRigheG")), CInt(QTReader("ColoreRigheB")))
        Intestazione_Riga2.ForeColor = Color.FromArgb(CInt(QTReader("ColoreRigheR")), CInt(QTReader("ColoreRigheG")), CInt(QTReader("ColoreRigheB")))
        Intestazione_Riga3.ForeColor = Color.FromArgb(CInt(QTReader("ColoreRigheR")), CInt(QTReader("ColoreRigheG")), CInt(QTReader("ColoreRigheB")))
        Intestazione_Riga4.ForeColor = Color.FromArgb(CInt(QTReader("ColoreRigheR")), CInt(QTReader("ColoreRigheG")), CInt(QTReader("ColoreRigheB")))
        Intestazione_Riga5.ForeColor = Color.FromArgb(CInt(QTReader("ColoreRigheR")), CInt(QTReader("ColoreRigheG")), CInt(QTReader("ColoreRigheB")))

        ' The reader is closed so the shared MySQL connection is free for the next command, since
        ' a MySqlConnection allows only one open reader at a time.
        QTReader.Close()

    End Sub

    ''' <summary>
    ''' Runs for every data row. txtGrassetto1 equal to "1" makes Descrizione2 bold and shows
    ''' Shape1. Any other value resets the row to regular with no shape.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

        If txtGrassetto1.Text = "1" Then
            Descrizione2.Font = New System.Drawing.Font(Descrizione2.Font, FontStyle.Bold)
            Shape1.Visible = True
        Else
            Descrizione2.Font = New System.Drawing.Font(Descrizione2.Font, FontStyle.Regular)
            Shape1.Visible = False
        End If
        ' A separator is drawn above every "Documento" row except when it is the first row of the
        ' report. PrimaRiga is cleared at the end of each row, so only the first row is exempt.
        If Descrizione1.Text = "Documento" And PrimaRiga = False Then
            LineaDivisoria.Visible = True
        Else
            LineaDivisoria.Visible = False
        End If
        If Descrizione1.Text = "Scadenza" Then
            ' Val returns 0 for empty or non-numeric text, so a Scadenza row shows the paid icon
            ' only when Descrizione10 is exactly 1. Non-Scadenza rows show neither icon.
            If Val(Descrizione10.Text) = 1 Then
                ImmaginescadenzaPagata.Visible = True
                ImmagineScadenza.Visible = False
            Else
                ImmaginescadenzaPagata.Visible = False
                ImmagineScadenza.Visible = True
            End If
        Else
            ImmaginescadenzaPagata.Visible = False
            ImmagineScadenza.Visible = False
        End If
        ' Descrizione7, 8 and 9 carry colour names for Descrizione4, 5 and 6. Text other than
        ' Green, Gray or Red assigns nothing, so the control keeps the colour it already has.
        If Descrizione7.Text = "Green" Then
            Descrizione4.ForeColor = Color.Green
        End If
        If Descrizione7.Text = "Gray" Then
            Descrizione4.ForeColor = Color.Gray
        End If
        If Descrizione7.Text = "Red" Then
            Descrizione4.ForeColor = Color.Red
        End If
        If Descrizione8.Text = "Red" Then
            Descrizione5.ForeColor = Color.Red
        End If
        If Descrizione8.Text = "Gray" Then
            Descrizione5.ForeColor = Color.Gray
        End If
        If Descrizione8.Text = "Green" Then
            Descrizione5.ForeColor = Color.Green
        End If
        If Descrizione9.Text = "Green" Then
            Descrizione6.ForeColor = Color.Green
        End If
        If Descrizione9.Text = "Gray" Then
            Descrizione6.ForeColor = Color.Gray
        End If
        If Descrizione9.Text = "Red" Then
            Descrizione6.ForeColor = Color.Red
        End If
        ' From here on, every later "Documento" row gets its separator line.
        PrimaRiga = False
        ' The summary totals are copied from the form's text boxes, converted by
        ' ConvertiInNumeroPerDB and formatted with g_DecimaliValuta decimals. They are recomputed
        ' on every row with the same result each time.
        RiepilogoAvere.Text = FormatNumber(ConvertiInNumeroPerDB(F_SituazioneCompletaPagamentiDocumenti.TotaleAvere.Text), g_DecimaliValuta)
        RiepilogoDare.Text = FormatNumber(ConvertiInNumeroPerDB(F_SituazioneCompletaPagamentiDocumenti.TotaleDare.Text), g_DecimaliValuta)
        RiepilogoAvereSaldato.Text = FormatNumber(ConvertiInNumeroPerDB(F_SituazioneCompletaPagamentiDocumenti.SaldatoAvere.Text), g_DecimaliValuta)
        RiepilogoDareSaldato.Text = FormatNumber(ConvertiInNumeroPerDB(F_SituazioneCompletaPagamentiDocumenti.SaldatoDare.Text), g_DecimaliValuta)
        RiepilogoAvereDaSaldare.Text = FormatNumber(ConvertiInNumeroPerDB(F_SituazioneCompletaPagamentiDocumenti.DaSaldareAvere.Text), g_DecimaliValuta)
        RiepilogoDareDaSaldare.Text = FormatNumber(ConvertiInNumeroPerDB(F_SituazioneCompletaPagamentiDocumenti.DaSaldareDare.Text), g_DecimaliValuta)
    End Sub

    Private Sub PageFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    ''' <summary>
    ''' PrimaRiga is true only from ReportStart until the first detail row has been formatted.
    ''' </summary>
    Dim PrimaRiga As Boolean

    Private Sub GroupHeader2_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format

    End Sub
End Class
