''' <summary>
''' Builds a printed report from database data and a form's state. ReportStart puts the global logo
''' image on one of two logo controls and opens a private connection, ConnessioneDBTMP. It then
''' binds the report to an open reader over TabellaStampa and copies the RTF body from
''' F_SollecitiPagamenti. The report header reads the first TabellaConfigurazioni row over the
''' shared ConnessioneDB to set header text, fonts, colours and the divider line. Each page header
''' reloads the recipient block from TabellaAnagrafiche through CaricaDestinatario. ReportEnd clears
''' and disposes the logo controls and closes the connection that ReportStart opened, so the two
''' events must run as a pair.
''' </summary>
Public Class StampaSollecitoPagamento
    Dim sqlString As String
    ''' <summary>
    ''' Kept as a field because the report keeps reading rows from it after ReportStart returns; it
    ''' stays open on ConnessioneDBTMP until ReportEnd closes that connection.
    ''' </summary>
    Dim readerStampa As MySql.Data.MySqlClient.MySqlDataReader
    ''' <summary>
    ''' A connection separate from ConnessioneDB, because a MySQL connection allows only one open
    ''' reader at a time and readerStampa stays open while the header handlers run their own
    ''' readers.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection


    Private Sub StampaSollecitoPagamento_ReportEnd(sender As Object, e As EventArgs) Handles MyBase.ReportEnd
        ' Image is set to Nothing before each Dispose, so neither control still references
        ' g_LogoAzienda when it is disposed.
        Logo.Image = Nothing : Logo.Dispose()
        LogoFull.Image = Nothing : LogoFull.Dispose()
        ' Closing the private connection also ends the data source reader that ReportStart left
        ' open.
        ConnessioneDBTMP.Close()
    End Sub


    Private Sub StampaSollecitoPagamento_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Error suppression covers only the logo assignments, so a bad image does not stop the
        ' report; the GoTo 0 below restores normal errors, so a failed Open or query still raises.
        On Error Resume Next
        LogoFull.Image = Nothing
        Logo.Image = Nothing

        ' Only one of the two logo controls is made visible and given the image; the other is
        ' hidden.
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

        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()

        ' Every row with Indice above 0 becomes one pass of the report's detail section once the
        ' reader is the DataSource.
        sqlString = "Select * From TabellaStampa Where Indice > 0 "
        Dim cm As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
        readerStampa = cm.ExecuteReader
        ' The reader is not closed here because the report consumes it after this method returns.
        Me.DataSource = readerStampa

        ' Copies the body text from the form's control at start time, so that control must already
        ' hold the text to print.
        CorpoRich.RTF = F_SollecitiPagamenti.CorpoDaInviare.Rtf

    End Sub

    ''' <summary>
    ''' Runs a query on the shared ConnessioneDB, which must already be open and must have no other
    ''' open reader. Only the first configuration row is used.
    ''' </summary>
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

        Dim myCmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim Reader As MySql.Data.MySqlClient.MySqlDataReader

        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"

        myCmd.CommandText = g_Comando
        myCmd.Connection = ConnessioneDB

        Reader = myCmd.ExecuteReader()

        If Reader.HasRows Then
            Reader.Read()

            ' A value of 0 hides Logo and moves the header texts and line to Left 0.1 so they take
            ' its space; any other value puts Logo at 0.1. LogoFull is not touched here.
            If Reader("VisualizzaLogoInStampa") = 0 Then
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

            Intestazione_RagioneSociale.Text = Reader("RagioneSociale")
            ' Joins the address fields as Indirizzo - Cap Comune (Provincia) - Nazione in one
            ' line.
            Intestazione_Riga1.Text = Reader("Indirizzo") & " - " & Reader("Cap") & " " & Reader("Comune") & " (" & Reader("Provincia") & ") - " & Reader("Nazione")

            ' When g_PIvaConIT is True, "IT" is placed directly before the PIva value with no
            ' space.
            If g_PIvaConIT = True Then
                Intestazione_Riga2.Text = "P.Iva IT" & Reader("PIva") & " - C.F. " & Reader("CodiceFiscale")
            Else
                Intestazione_Riga2.Text = "P.Iva " & Reader("PIva") & " - C.F. " & Reader("CodiceFiscale")
            End If

            Intestazione_Riga3.Text = Reader("Riga1")
            Intestazione_Riga4.Text = Reader("Riga2")
            Intestazione_Riga5.Text = Reader("Riga3")

        End If
        ' Only the R column is checked for null; when it is null, the line colour falls back to
        ' RGB 0,0,192.
        If IsDBNull(Reader("ColoreLineaIntestazioneR")) = False Then
            LineaIntestazione.LineColor = Color.FromArgb(Reader("ColoreLineaIntestazioneR"), Reader("ColoreLineaIntestazioneG"), Reader("ColoreLineaIntestazioneB"))
        Else
            LineaIntestazione.LineColor = Color.FromArgb(0, 0, 192)
        End If
        ' Line visibility changes only when VisualizzaIntestazioneInStampa is 1; otherwise the
        ' line keeps its designed visibility.
        If Reader("VisualizzaIntestazioneInStampa") = 1 Then
            LineaIntestazione.Visible = Converti10(Reader("VisualizzaLineaInStampa"))
        End If
        ' Bold is the default; each check below replaces it for one 0/1 combination of
        ' RagioneSocialeInCorsivo and RagioneSocialeGrassetto. For example, 1 and 1 gives Bold Or
        ' Italic. Any value other than 0 or 1 leaves Bold.
        Intestazione_RagioneSociale.Font = New Font(Reader("FontRagioneSociale").ToString, Reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)

        If Reader("RagioneSocialeInCorsivo") = 0 And Reader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(Reader("FontRagioneSociale").ToString, Reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If

        If Reader("RagioneSocialeInCorsivo") = 1 And Reader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New Font(Reader("FontRagioneSociale").ToString, Reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If

        If Reader("RagioneSocialeInCorsivo") = 0 And Reader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(Reader("FontRagioneSociale").ToString, Reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If

        If Reader("RagioneSocialeInCorsivo") = 1 And Reader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New Font(Reader("FontRagioneSociale").ToString, Reader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If

        Intestazione_RagioneSociale.ForeColor = Color.FromArgb(Reader("ColoreRagioneSocialeR"), Reader("ColoreRagioneSocialeG"), Reader("ColoreRagioneSocialeB"))

        ' The five lines start as Regular and share the font name and size. The four checks below
        ' change the style for each 0/1 combination of RigheInCorsivo and RigheGrassetto, and
        ' other values keep Regular.
        Intestazione_Riga1.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga2.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        If Reader("RigheInCorsivo") = 0 And Reader("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        End If

        If Reader("RigheInCorsivo") = 1 And Reader("RigheGrassetto") = 0 Then
            Intestazione_Riga1.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
        End If

        If Reader("RigheInCorsivo") = 0 And Reader("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)

        End If

        If Reader("RigheInCorsivo") = 1 And Reader("RigheGrassetto") = 1 Then
            Intestazione_Riga1.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New Font(Reader("FontRighe").ToString, Reader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If

        ' All five lines get the same RGB colour from ColoreRigheR, ColoreRigheG and ColoreRigheB.
        Intestazione_Riga1.ForeColor = Color.FromArgb(Reader("ColoreRigheR"), Reader("ColoreRigheG"), Reader("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = Color.FromArgb(Reader("ColoreRigheR"), Reader("ColoreRigheG"), Reader("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = Color.FromArgb(Reader("ColoreRigheR"), Reader("ColoreRigheG"), Reader("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = Color.FromArgb(Reader("ColoreRigheR"), Reader("ColoreRigheG"), Reader("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = Color.FromArgb(Reader("ColoreRigheR"), Reader("ColoreRigheG"), Reader("ColoreRigheB"))
        ' Closing the reader frees ConnessioneDB for the reader that CaricaDestinatario opens on
        ' the same connection.
        Reader.Close()
    End Sub

    ''' <summary>
    ''' Fills the four recipient lines from one TabellaAnagrafiche row. When
    ''' LeScadenzeFannoParteDellaStessaAnagrafica is True, the index comes from IndiceAnagraficaTMP;
    ''' otherwise it comes from the IndiceAnagrafica text box. Val gives 0 for empty or non-numeric
    ''' text and keeps leading digits, so "12abc" gives 12.
    ''' </summary>
    Public Sub CaricaDestinatario()
        Dim myCmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim Reader As MySql.Data.MySqlClient.MySqlDataReader


        If F_SollecitiPagamenti.LeScadenzeFannoParteDellaStessaAnagrafica = True Then
            g_Comando = "Select * from TabellaAnagrafiche where indice = " & Val(F_SollecitiPagamenti.IndiceAnagraficaTMP)
        Else
            g_Comando = "Select * from TabellaAnagrafiche where indice = " & Val(F_SollecitiPagamenti.IndiceAnagrafica.Text)
        End If


        myCmd.CommandText = g_Comando
        myCmd.Connection = ConnessioneDB

        Reader = myCmd.ExecuteReader()
        If Reader.HasRows = True Then
            Reader.Read()

            DestinatarioRiga1.Text = Reader("RagioneSociale")
            DestinatarioRiga2.Text = Reader("Indirizzo")

            ' Provincia is added in parentheses only when it is not blank after Trim; otherwise
            ' the line is just Cap and Comune.
            If Trim(Reader("Provincia")) <> "" Then
                DestinatarioRiga3.Text = Reader("Cap") & " " & Reader("Comune") & " (" & Reader("Provincia") & ")"
            Else
                DestinatarioRiga3.Text = Reader("Cap") & " " & Reader("Comune")
            End If

            DestinatarioRiga4.Text = Reader("Stato")

        Else

            ' When no row matches, the lines are cleared so a page does not show the previous
            ' recipient.
            DestinatarioRiga1.Text = ""
            DestinatarioRiga2.Text = ""
            DestinatarioRiga3.Text = ""
            DestinatarioRiga4.Text = ""

        End If

        Reader.Close()
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format
        ' Called on every page header format, so each page re-reads the recipient from the form's
        ' current values.
        CaricaDestinatario()
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub GroupHeader1_Format_1(sender As Object, e As EventArgs) Handles GroupHeader1.Format

    End Sub
End Class
