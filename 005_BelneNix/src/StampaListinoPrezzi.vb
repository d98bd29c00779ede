' Prints a price list with ActiveReports. At start it shows one of two logo controls, binds the
' detail rows to an OleDb reader over TabellaStampa, and fills the customer and price captions
' from F_Magazzino. When the report header is formatted, it reads a configuration row from the
' MySQL connection and applies the company header's text, visibility, fonts and colours. Each
' detail row then reformats its price. At the end both logo controls are cleared and disposed.
' ReportStart has to run before any row is read, because it is what assigns DataSource.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing

Public Class StampaListinoPrezzi

    Private sqlString As String
    ''' <summary>
    ''' Kept as a field rather than a local because it becomes the report's DataSource and is read
    ''' row by row after ReportStart returns.
    ''' </summary>
    Private reader As OleDbDataReader


    ''' <summary>
    ''' Clears each Image reference before disposing its control, so the control no longer holds the
    ''' g_LogoAzienda image assigned in ReportStart.
    ''' </summary>
    Private Sub StampaListinoPrezzi_ReportEnd(sender As Object, e As System.EventArgs) Handles MyBase.ReportEnd

        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()

    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart


        'logo senza cornice
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing

        ' The same company image goes into one of two controls. g_LogoFullAzienda picks which one,
        ' and only that control is made visible.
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


        ' Runs on ConnessioneDBL (OleDb), a different connection from the MySQL ConnessioneDB used
        ' by the header. Ordering by Indice fixes the order in which detail rows print.
        sqlString = "Select * FROM TabellaStampa ORDER BY Indice"

        Dim myCommand As OleDbCommand = New OleDbCommand(sqlString, ConnessioneDBL)
        reader = myCommand.ExecuteReader()
        ' Assigning the open reader makes the engine pull each detail row from it, one Detail1
        ' format per row.
        DataSource = reader

        ' With no customer code selected, both reserved-for captions are blanked instead of
        ' showing stale text.
        If F_Magazzino.CodiceAnagrafica.Text <> "" Then
            Info1.Text = "Listino prezzi riservato a: " & F_Magazzino.RagioneSociale.Text
            Info2.Text = "Partita IVA: " & F_Magazzino.PartitaIva.Text
        Else
            Info1.Text = ""
            Info2.Text = ""
        End If

        ' Now.Date drops the time part, so only the short date prints.
        LabelDataDiStampa.Text = "Data di stampa: " & FormatDateTime(Now.Date, DateFormat.ShortDate)

        ' A price option whose text contains "i.i." changes the column heading to "Prezzo (i.i.)".
        If F_Magazzino.ComboPrezzo.Text.Contains("i.i.") Then
            LabelPrezzo.Text = "Prezzo (i.i.)"
        Else
            LabelPrezzo.Text = "Prezzo"
        End If

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format
        Dim Comando As New MySqlCommand
        Dim row As MySqlDataReader

        ' The query text is also left in the shared g_Comando. Only the first row returned is
        ' read.
        g_Comando = ("Select * from TabellaConfigurazioni where indice > 0")
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        row = Comando.ExecuteReader()
        If row.HasRows Then
            row.Read()
            ' A flag of 0 hides Logo and moves every header text item and the line to Left 0.1, so
            ' they take the logo's space. Any other value pins Logo at Left 0.1 and shows it.
            If row("VisualizzaLogoInStampa") = 0 Then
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
            ' Only a flag of exactly 1 fills the header text. Any other value hides the company
            ' name, line and all five rows.
            If row("VisualizzaIntestazioneInStampa") = 1 Then
                Intestazione_RagioneSociale.Text = row("RagioneSociale")
                ' Builds one line in the form "Indirizzo - Cap Comune (Provincia) - Nazione" from
                ' the configuration columns.
                Intestazione_Riga1.Text = row("Indirizzo") & " - " & row("Cap") & " " & row("Comune") & " (" & row("Provincia") & ") - " & row("Nazione")
                ' When g_PIvaConIT is set, "IT" is joined directly in front of the VAT number with
                ' no space.
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & row("PIva") & " - C.F. " & row("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & row("PIva") & " - C.F. " & row("CodiceFiscale")
                End If
                Intestazione_Riga3.Text = row("Riga1")
                Intestazione_Riga4.Text = row("Riga2")
                Intestazione_Riga5.Text = row("Riga3")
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
        ' The whole header band is hidden only when the logo, full logo and header flags are all
        ' 0.
        If row("VisualizzaLogoInStampa") = 0 And row("LogoFull") = 0 And row("VisualizzaIntestazioneInStampa") = 0 Then
            ReportHeader1.Visible = False
        End If
        ' Only the red component is checked for null. When it is null, the line falls back to the
        ' fixed colour (0, 0, 192).
        If Not IsDBNull(row("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = Drawing.Color.FromArgb(row("ColoreLineaIntestazioneR"), row("ColoreLineaIntestazioneG"), row("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Drawing.Color.FromArgb(0, 0, 192)
        End If
        If row("VisualizzaIntestazioneInStampa") = 1 Then LineaIntestazione.Visible = Converti10(row("VisualizzaLineaInStampa"))
        ' Bold is the starting style. Each of the four 0/1 combinations below then overrides it;
        ' for example, Corsivo = 1 and Grassetto = 1 gives Italic Or Bold. Any flag value other
        ' than 0 or 1 leaves Bold in place.
        Intestazione_RagioneSociale.Font = New Drawing.Font(row("FontRagioneSociale").ToString, row("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        If row("RagioneSocialeInCorsivo") = 0 And row("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Drawing.Font(row("FontRagioneSociale").ToString, row("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If row("RagioneSocialeInCorsivo") = 1 And row("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Drawing.Font(row("FontRagioneSociale").ToString, row("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If row("RagioneSocialeInCorsivo") = 0 And row("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Drawing.Font(row("FontRagioneSociale").ToString, row("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If row("RagioneSocialeInCorsivo") = 1 And row("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Drawing.Font(row("FontRagioneSociale").ToString, row("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic Or FontStyle.Bold)
        End If
        Intestazione_RagioneSociale.ForeColor = Drawing.Color.FromArgb(row("ColoreRagioneSocialeR"), row("ColoreRagioneSocialeG"), row("ColoreRagioneSocialeB"))
        ' The five header rows start as Regular and then follow the same four italic/bold
        ' combinations. Every row shares one font family, size and style.
        Intestazione_Riga1.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        If row("RigheInCorsivo") = 0 And row("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If
        If row("RigheInCorsivo") = 1 And row("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If
        If row("RigheInCorsivo") = 0 And row("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
        End If
        If row("RigheInCorsivo") = 1 And row("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Drawing.Font(row("FontRighe").ToString, row("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If
        ' All five header rows get the same RGB colour taken from the configuration row.
        Intestazione_Riga1.ForeColor = Drawing.Color.FromArgb(row("ColoreRigheR"), row("ColoreRigheG"), row("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Drawing.Color.FromArgb(row("ColoreRigheR"), row("ColoreRigheG"), row("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Drawing.Color.FromArgb(row("ColoreRigheR"), row("ColoreRigheG"), row("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Drawing.Color.FromArgb(row("ColoreRigheR"), row("ColoreRigheG"), row("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Drawing.Color.FromArgb(row("ColoreRigheR"), row("ColoreRigheG"), row("ColoreRigheB"))
        ' Closing the reader frees the MySQL connection, which cannot run another command while a
        ' reader is still open on it.
        row.Close()
    End Sub

    Private Sub PageHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    ''' <summary>
    ''' Runs once per data row, after the bound Prezzo field has received its text from the reader.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

        Dim Prez As Double

        If Prezzo.Text <> "" Then
            ' The text is first turned into a number with ConvertiInNumero. For example, 12.5 with
            ' g_DecimaliPrezzo = 2 is rewritten as 12.50, with separators following the current
            ' culture.
            Prez = ConvertiInNumero(Prezzo.Text)
            ' A zero price prints as an empty cell rather than as 0. Empty text is left untouched.
            If Prez <> 0 Then
                Prezzo.Text = FormatNumber(Prez, g_DecimaliPrezzo)
            Else
                Prezzo.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' The page footer Format handler does nothing, so the footer prints exactly as laid out in the
    ''' designer.
    ''' </summary>
    Private Sub PageFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

End Class
