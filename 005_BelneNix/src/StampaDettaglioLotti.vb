' Builds a printed lot-detail report with ActiveReports: the rows come from the local OleDb table
' TabellaStampa, read in index order, and the company header is styled from the first row of the
' MySQL configuration table. ReportStart loads the logo, opens the reader that feeds the report
' and saves the design Y of the lot number; ReportHeader1_Format sets the header's visibility,
' text, fonts and colours; Detail1_Format runs once per row and merges consecutive rows that share
' a lot number. ReportEnd releases the logo controls. ConnessioneDBL, ConnessioneDB,
' g_LogoAzienda, g_LogoFullAzienda and g_PIvaConIT must be set before the report runs.
Imports MySql.Data.MySqlClient
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Data.OleDb

Public Class StampaDettaglioLotti
    Dim sqlString As String
    ''' <summary>
    ''' Kept at class level because the report reads rows from this open reader after ReportStart
    ''' returns.
    ''' </summary>
    Dim reader As OleDbDataReader
    ''' <summary>
    ''' Lot number of the previous detail row. It starts as Nothing, which VB string comparison
    ''' treats as equal to "", so the first row takes the first branch in Detail1_Format.
    ''' </summary>
    Dim UltimoDocumentoInserito As String
    ''' <summary>
    ''' Design-time Y of NumeroLotto, captured before any row is formatted and used as the shared
    ''' top for the merged-row fields.
    ''' </summary>
    Dim DocumentoLocationY As Double

    Private Sub StampaListinoPrezzi_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Each logo control has its image reference, taken from g_LogoAzienda in ReportStart,
        ' cleared before the control is disposed.
        Logo.Image = Nothing
        Logo.Dispose()
        LogoFull.Image = Nothing
        LogoFull.Dispose()
    End Sub

    Private Sub StampaGenericaV_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Any error while assigning the logo is ignored, so the report still prints without it.
        ' GoTo 0 below restores normal errors before the query runs.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing
        ' Only one of the two logo controls is shown: LogoFull when g_LogoFullAzienda is set,
        ' otherwise Logo.
        If g_LogoFullAzienda Then
            LogoFull.Image = g_LogoAzienda
            LogoFull.Visible = True
            Logo.Visible = False
        Else
            Logo.Image = g_LogoAzienda
            Logo.Visible = True
            LogoFull.Visible = False
        End If
        On Error GoTo 0

        ' Ordering by Indice keeps rows of the same lot adjacent, which the merge logic in
        ' Detail1_Format relies on.
        sqlString = "Select * FROM TabellaStampa ORDER BY TabellaStampa.Indice"
        Dim cmd As OleDbCommand = New OleDbCommand(sqlString, ConnessioneDBL)
        reader = cmd.ExecuteReader()
        ' Each row of this reader becomes one Detail1 section.
        Me.DataSource = reader
        Info1.Text = "Data di stampa: " & FormatDateTime(Now.Date, DateFormat.ShortDate)

        DocumentoLocationY = NumeroLotto.Location.Y
    End Sub

#Region "Intestazione"
    ''' <summary>
    ''' Reads the configuration row from MySQL and applies it to the header controls, also storing
    ''' the query text in the shared g_Comando.
    ''' </summary>
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        Dim cmd As MySqlCommand = New MySqlCommand
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        Dim rd As MySqlDataReader = cmd.ExecuteReader
        ' Only the first configuration row is used.
        If rd.HasRows = True Then
            rd.Read()
            'Logo e logo full
            If rd("VisualizzaLogoInStampa") = 0 Then
                'NON VISUALIZZARE IL LOGO
                Logo.Visible = False
                ' With no logo, the header text and line move to the left margin, 0.1 report
                ' units, to take its place.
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
            ' A value of 1 fills the header text, and any other value hides every header control.
            If rd("VisualizzaIntestazioneInStampa") = 1 Then
                Intestazione_RagioneSociale.Text = rd("RagioneSociale")
                Intestazione_Riga1.Text = rd("Indirizzo") & " - " & rd("Cap") & " " & rd("Comune") & " (" & rd("Provincia") & ") - " & rd("Nazione")
                ' g_PIvaConIT decides whether the VAT number is printed with an IT prefix.
                If g_PIvaConIT = True Then
                    Intestazione_Riga2.Text = "P.Iva IT" & rd("PIva") & " - C.F. " & rd("CodiceFiscale")
                Else
                    Intestazione_Riga2.Text = "P.Iva " & rd("PIva") & " - C.F. " & rd("CodiceFiscale")
                End If
                Intestazione_Riga3.Text = rd("Riga1")
                Intestazione_Riga4.Text = rd("Riga2")
                Intestazione_Riga5.Text = rd("Riga3")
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
        ' The whole header is hidden only when the logo, LogoFull and header text flags are all 0.
        If rd("VisualizzaLogoInStampa") = 0 And rd("LogoFull") = 0 And rd("VisualizzaIntestazioneInStampa") = 0 Then
            ReportHeader1.Visible = False
        End If

        ' Only the red column is tested for DBNull. When it is null, the line falls back to RGB 0,
        ' 0, 192.
        If Not IsDBNull(rd("ColoreLineaIntestazioneR")) Then
            LineaIntestazione.LineColor = Color.FromArgb(rd("ColoreLineaIntestazioneR"), rd("ColoreLineaIntestazioneG"), rd("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If
        ' The line's visibility comes from VisualizzaLineaInStampa, converted by Converti10, only
        ' when header text is shown; otherwise it stays hidden from the step above.
        If rd("VisualizzaIntestazioneInStampa") = 1 Then
            LineaIntestazione.Visible = Converti10(rd("VisualizzaLineaInStampa"))
        End If
        '*************************************************
        'FORMATTAZIONE TESTO. 
        '*************************************************
        Intestazione_RagioneSociale.Font = New System.Drawing.Font(rd("FontRagioneSociale").ToString, CSng(rd("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Bold) : If rd("RagioneSocialeInCorsivo") = 0 And rd("RagioneSocialeGrassetto") = 0 Then Intestazione_RagioneSociale.Font = New System.Drawing.Font(rd("FontRagioneSociale").ToString, CSng(rd("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Regular)
        ' The company name starts Bold, and each italic/bold flag pair then overrides it. For
        ' example, Corsivo 1 with Grassetto 1 gives Bold Or Italic, and flag values outside 0/1
        ' leave it Bold.
        If rd("RagioneSocialeInCorsivo") = 1 And rd("RagioneSocialeGrassetto") = 0 Then Intestazione_RagioneSociale.Font = New System.Drawing.Font(rd("FontRagioneSociale").ToString, CSng(rd("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Italic)
        If rd("RagioneSocialeInCorsivo") = 0 And rd("RagioneSocialeGrassetto") = 1 Then Intestazione_RagioneSociale.Font = New System.Drawing.Font(rd("FontRagioneSociale").ToString, CSng(rd("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Bold)
        If rd("RagioneSocialeInCorsivo") = 1 And rd("RagioneSocialeGrassetto") = 1 Then Intestazione_RagioneSociale.Font = New System.Drawing.Font(rd("FontRagioneSociale").ToString, CSng(rd("DimensioneCarattereRagioneSocialeInStampa")), FontStyle.Bold Or FontStyle.Italic)
        ' Only the red component is converted with CInt; green and blue rely on implicit
        ' conversion.
        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(CInt(rd("ColoreRagioneSocialeR")), rd("ColoreRagioneSocialeG"), rd("ColoreRagioneSocialeB"))

        ' All five rows start Regular; the flag checks below override the style, and flag values
        ' outside 0/1 keep Regular.
        Intestazione_Riga1.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        Intestazione_Riga2.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        Intestazione_Riga3.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        Intestazione_Riga4.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        Intestazione_Riga5.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Regular)

        If rd("RigheInCorsivo") = 0 And rd("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione_Riga2.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione_Riga3.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione_Riga4.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
            Intestazione_Riga5.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Regular)
        End If
        If rd("RigheInCorsivo") = 1 And rd("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
            Intestazione_Riga2.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
            Intestazione_Riga3.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
            Intestazione_Riga4.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
            Intestazione_Riga5.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Italic)
        End If
        If rd("RigheInCorsivo") = 0 And rd("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
            Intestazione_Riga2.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
            Intestazione_Riga3.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
            Intestazione_Riga4.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
            Intestazione_Riga5.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Bold)
        End If
        If rd("RigheInCorsivo") = 1 And rd("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New System.Drawing.Font(rd("FontRighe").ToString, CSng(rd("DimensioneCarattereRigheInStampa")), FontStyle.Bold Or FontStyle.Italic)
        End If
        ' All five header rows share one colour from the ColoreRighe columns.
        Intestazione_Riga1.ForeColor = Color.FromArgb(CInt(rd("ColoreRigheR")), rd("ColoreRigheG"), rd("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(CInt(rd("ColoreRigheR")), rd("ColoreRigheG"), rd("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(CInt(rd("ColoreRigheR")), rd("ColoreRigheG"), rd("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(CInt(rd("ColoreRigheR")), rd("ColoreRigheG"), rd("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(CInt(rd("ColoreRigheR")), rd("ColoreRigheG"), rd("ColoreRigheB"))
        ' The reader is closed so the shared ConnessioneDB connection can run later commands.
        rd.Close()
    End Sub
#End Region

    ''' <summary>
    ''' No code runs when the page header is formatted.
    ''' </summary>
    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub

    ''' <summary>
    ''' Runs once per data row in Indice order and decides whether the row opens a new lot group or
    ''' continues the previous one.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Reset on every row because the total row below hides it.
        NumeroLotto.Visible = True
        'Accorpo i lotti solo se il documento è lo stesso
        If UltimoDocumentoInserito = "" Then
            ' The first row always opens a group with its separator line.
            UltimoDocumentoInserito = NumeroLotto.Text
            Line1.Visible = True
        Else
            If NumeroLotto.Text <> "" Then
                ' A row with the same lot number as the previous one hides the separator and moves
                ' Documento, RagioneSociale, Caricati and Scaricati up to the lot number's design
                ' Y.
                If UltimoDocumentoInserito = NumeroLotto.Text Then
                    Line1.Visible = False
                    Documento.Location = New Drawing.Point(Documento.Location.X, DocumentoLocationY)
                    RagioneSociale.Location = New Drawing.Point(RagioneSociale.Location.X, DocumentoLocationY)
                    Caricati.Location = New Drawing.Point(Caricati.Location.X, DocumentoLocationY)
                    Scaricati.Location = New Drawing.Point(Scaricati.Location.X, DocumentoLocationY)
                Else
                    Line1.Visible = True
                End If
                ' Updated only for non-empty lot numbers, so the empty total row never becomes the
                ' comparison value.
                UltimoDocumentoInserito = NumeroLotto.Text
            Else
                'l'ultima riga vuota contiene il totale generale
                Line1.Visible = False
                NumeroLotto.Visible = False
                Documento.Location = New Drawing.PointF(Documento.Location.X, DocumentoLocationY)
                RagioneSociale.Location = New Drawing.PointF(RagioneSociale.Location.X, DocumentoLocationY)
                Caricati.Location = New Drawing.PointF(Caricati.Location.X, DocumentoLocationY)
                Scaricati.Location = New Drawing.PointF(Scaricati.Location.X, DocumentoLocationY)
                ' The total row is shrunk to half the section height less 0.1. For example, a
                ' height of 0.5 becomes 0.5 / 2 - 0.1 = 0.15.
                Detail1.Height = (Detail1.Height / 2) - 0.1
            End If
        End If
    End Sub

    ''' <summary>
    ''' No code runs when the page footer is formatted.
    ''' </summary>
    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format

    End Sub

End Class
