' Prints a service-sheet form as a banded report, filling it partly from the MySQL record of the
' sheet and partly from the fields of the open F_SchedaAssistenza form. ReportStart picks which
' logo control to show, opens a private connection and binds a reader on the sheet whose Indice
' matches the form as the report's data source. On every page header, CaricaIntestazione reads the
' company settings through the shared ConnessioneDB to build and style the header, then the
' customer, destination, number, date and clauses are copied from the form. ReportEnd releases the
' logo controls and closes the private connection, which has to stay open from ReportStart until
' then.
Imports MySql.Data.MySqlClient

Public Class StampaModuloUscita
    Dim sqlString As String
    ''' <summary>
    ''' Stays open as the report's DataSource for the whole run, so its connection cannot be closed
    ''' until ReportEnd.
    ''' </summary>
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' A separate connection from the shared ConnessioneDB: a MySQL connection holds only one open
    ''' reader at a time, and CaricaIntestazione opens readers on ConnessioneDB on each page while
    ''' this report's reader is still open.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySqlConnection


    ''' <summary>
    ''' Runs once after the last page. Both picture controls are detached from the shared
    ''' g_LogoAzienda image before they are disposed, then the private connection opened in
    ''' ReportStart is closed.
    ''' </summary>
    Private Sub StampaSchedaRiparazione_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd

        Me.Logo.Image = Nothing
        Me.Logo.Dispose()

        Me.LogoFull.Image = Nothing
        Me.LogoFull.Dispose()

        ConnessioneDBTMP.Close()
    End Sub


    Private Sub StampaSchedaRiparazione_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        ' Errors while assigning logo images are ignored so printing continues without a logo; On
        ' Error GoTo 0 below restores normal error handling, so a failing connection still raises.
        On Error Resume Next
        Me.LogoFull.Image = Nothing
        Me.Logo.Image = Nothing

        ' g_LogoFullAzienda chooses which of the two picture controls gets the logo, and the other
        ' one is hidden.
        If g_LogoFullAzienda = True Then
            Me.LogoFull.Image = g_LogoAzienda
            Me.LogoFull.Visible = True
            Me.Logo.Visible = False
        Else
            Me.Logo.Image = g_LogoAzienda
            Me.Logo.Visible = True
            Me.LogoFull.Visible = False
        End If
        On Error GoTo 0
        ' The connection string has to be set before Open.
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB

        ConnessioneDBTMP.Open()

        ' Val turns the page-count text into a number: "1" gives 1 and hides the page label, while
        ' an empty text gives 0 and shows it. PageHeader1_BeforePrint repeats this test on every
        ' page.
        If Val(Me.PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If

        sqlString = "Select * FROM TabellaSchedaAssistenza Where TabellaSchedaAssistenza.Indice = @Indice"

        Dim cmd2 As New MySqlCommand(sqlString, ConnessioneDBTMP)
        ' Val turns the form's index text into a number for the parameter: "12" becomes 12, an
        ' empty text becomes 0.
        cmd2.Parameters.AddWithValue("@Indice", Val(F_SchedaAssistenza.Indice.Text))
        reader = cmd2.ExecuteReader()
        ' The open reader becomes the data source, so the detail fields are filled from the
        ' returned row rather than from code.
        Me.DataSource = reader
        ' The staff label is filled and shown only when the form has a value; otherwise it keeps
        ' its designer visibility.
        If F_SchedaAssistenza.Incaricato.Text <> "" Then
            Me.Incaricato.Text = F_SchedaAssistenza.Incaricato.Text
            Me.Incaricato.Visible = True
        End If

        ' The destination label and line are shown only when the destination name is not blank;
        ' PageHeader1_Format makes the same test again.
        If Trim(F_SchedaAssistenza.RagioneSocialeDestinazione.Text) <> "" Then
            'presso
            LabelPresso.Visible = True
            LineaPresso.Visible = True
        End If

        ' The date and time texts are joined as shown, so an empty date gives a label that starts
        ' with " alle ".
        LabelDataEdOraIntervento.Text = F_SchedaAssistenza.DataInterventoRiparazione.Text + " alle " + F_SchedaAssistenza.OraIntervento.Text

    End Sub


    ''' <summary>
    ''' Runs before each page header is printed, so the page-number label follows the page-count
    ''' value at that point rather than only the value seen at report start.
    ''' </summary>
    Private Sub PageHeader1_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.BeforePrint
        If Val(Me.PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the company header from the first configuration row with indice &gt; 0, read through
    ''' the shared ConnessioneDB, which must already be open. Because PageHeader1_Format calls it,
    ''' it queries the database once per page.
    ''' </summary>
    Sub CaricaIntestazione()

        Dim MyComando As New MySqlCommand
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        MyComando.CommandText = g_Comando
        MyComando.Connection = ConnessioneDB
        Dim MyReader As MySqlDataReader = MyComando.ExecuteReader
        If MyReader.HasRows Then

            MyReader.Read()

            ' With the logo disabled in the settings, the logo is hidden and the name, the line
            ' and the five text rows move left to the logo's position, with the line stretched to
            ' Line3's right end.
            If MyReader("VisualizzaLogoInDocumenti") = 0 Then
                Me.Logo.Visible = False
                Me.Intestazione_RagioneSociale.Left = Me.Logo.Left
                Me.LineaIntestazione.Left = Me.Logo.Left
                Me.LineaIntestazione.X2 = Me.Line3.X2

                Me.Intestazione_Riga1.Left = Me.Logo.Left
                Me.Intestazione_Riga2.Left = Me.Logo.Left
                Me.Intestazione_Riga3.Left = Me.Logo.Left
                Me.Intestazione_Riga4.Left = Me.Logo.Left
                Me.Intestazione_Riga5.Left = Me.Logo.Left
            Else
                Me.Logo.Visible = True
            End If

            Me.Intestazione_RagioneSociale.Text = CStr(MyReader("RagioneSociale"))
            ' Builds a row such as "Street 1 - 12345 Town (PR) - Country" from the address fields.
            Me.Intestazione_Riga1.Text = MyReader("Indirizzo") & " - " & MyReader("Cap") & " " & MyReader("Comune") & " (" & MyReader("Provincia") & ") - " & MyReader("Nazione")


            'modifica 21/11/2009.Visualizzazione nazionalità nella stampa in intestazione
            If g_PIvaConIT = True Then
                'modifica del 19-12-2012
                Me.Intestazione_Riga2.Text = "P.Iva IT" & MyReader("PIva") & " - C.F. " & MyReader("CodiceFiscale")
            Else
                ' Without g_PIvaConIT the VAT number has no "IT" prefix: PIva "123" prints "P.Iva
                ' 123 - C.F. ..." here, against "P.Iva IT123 - C.F. ..." in the branch above.
                Me.Intestazione_Riga2.Text = "P.Iva " & MyReader("PIva") & " - C.F. " & MyReader("CodiceFiscale")
            End If
            Me.Intestazione_Riga3.Text = MyReader("Riga1")
            Me.Intestazione_Riga4.Text = MyReader("Riga2")
            Me.Intestazione_Riga5.Text = MyReader("Riga3")

            ' The page footer is shown only when the setting equals 1 and the global flag says the
            ' footer image exists; either one missing hides it.
            If MyReader("VisualizzaImmagineFinePaginaInDocumenti") = 1 And g_EsistenzaImmagineFinePaginaDocumenti = True Then
                Me.PageFooter1.Visible = True
            Else
                Me.PageFooter1.Visible = False
            End If

        End If

        'modifica 15/04/2011
        'colore linea intestazione
        If Not IsDBNull(MyReader("ColoreLineaIntestazioneR")) Then
            ' Only the red column is checked for null, so green and blue are taken as present
            ' whenever red is; a null red gives the default (0, 0, 192).
            Me.LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(MyReader("ColoreLineaIntestazioneR"), MyReader("ColoreLineaIntestazioneG"), MyReader("ColoreLineaIntestazioneB"))
        Else
            Me.LineaIntestazione.LineColor = System.Drawing.Color.FromArgb(0, 0, 192)
        End If
        ' The line's visibility comes from the setting through Converti10; the full-logo check at
        ' the end of the method can still hide it.
        LineaIntestazione.Visible = Converti10(MyReader("VisualizzaLineaInStampa"))

        '------fine modifica 15/04/2011

        'carattere intestazione
        Me.Intestazione_RagioneSociale.Font = New System.Drawing.Font(MyReader("FontRagioneSociale").ToString, MyReader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        ' The font set just above is bold, and each of the four flag combinations overwrites it.
        ' For example, italic 1 with bold 0 gives Italic, and values other than 0 or 1 leave it
        ' bold.
        If MyReader("RagioneSocialeInCorsivo") = 0 And MyReader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New System.Drawing.Font(MyReader("FontRagioneSociale").ToString, MyReader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Regular)
        End If
        If MyReader("RagioneSocialeInCorsivo") = 1 And MyReader("RagioneSocialeGrassetto") = 0 Then
            Intestazione_RagioneSociale.Font = New System.Drawing.Font(MyReader("FontRagioneSociale").ToString, MyReader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Italic)
        End If
        If MyReader("RagioneSocialeInCorsivo") = 0 And MyReader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New System.Drawing.Font(MyReader("FontRagioneSociale").ToString, MyReader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold)
        End If
        If MyReader("RagioneSocialeInCorsivo") = 1 And MyReader("RagioneSocialeGrassetto") = 1 Then
            Intestazione_RagioneSociale.Font = New System.Drawing.Font(MyReader("FontRagioneSociale").ToString, MyReader("DimensioneCarattereRagioneSocialeInStampa"), FontStyle.Bold Or FontStyle.Italic)
        End If


        ' Color.FromArgb throws ArgumentException if any stored component lies outside 0–255.
        Intestazione_RagioneSociale.ForeColor = System.Drawing.Color.FromArgb(MyReader("ColoreRagioneSocialeR"), MyReader("ColoreRagioneSocialeG"), MyReader("ColoreRagioneSocialeB"))

        'carattere righe di intestazione
        Intestazione_Riga1.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        ' Every row first gets a regular font of the configured family and size, and the four
        ' italic/bold combinations below replace it, as is done for the company name.
        Intestazione_Riga2.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga3.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga4.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
        Intestazione_Riga5.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        ' Neither flag set: regular style.
        If MyReader("RigheInCorsivo") = 0 And MyReader("RigheGrassetto") = 0 Then

            Intestazione_Riga1.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga2.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga3.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga4.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)
            Intestazione_Riga5.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Regular)

        End If

        ' Italic only.
        If MyReader("RigheInCorsivo") = 1 And MyReader("RigheGrassetto") = 0 Then

            Intestazione_Riga1.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga2.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga3.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga4.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)
            Intestazione_Riga5.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Italic)

        End If

        ' Bold only.
        If MyReader("RigheInCorsivo") = 0 And MyReader("RigheGrassetto") = 1 Then

            Intestazione_Riga1.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga2.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga3.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga4.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)
            Intestazione_Riga5.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Bold)

        End If

        ' Both flags set: the styles are combined with Or.
        If MyReader("RigheInCorsivo") = 1 And MyReader("RigheGrassetto") = 1 Then

            Intestazione_Riga1.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga2.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga3.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga4.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)
            Intestazione_Riga5.Font = New System.Drawing.Font(MyReader("FontRighe").ToString, MyReader("DimensioneCarattereRigheInStampa"), FontStyle.Bold Or FontStyle.Italic)

        End If

        ' All five rows share one colour read from the same three columns.
        Intestazione_Riga1.ForeColor = System.Drawing.Color.FromArgb(MyReader("ColoreRigheR"), MyReader("ColoreRigheG"), MyReader("ColoreRigheB"))
        Intestazione_Riga2.ForeColor = System.Drawing.Color.FromArgb(MyReader("ColoreRigheR"), MyReader("ColoreRigheG"), MyReader("ColoreRigheB"))
        Intestazione_Riga3.ForeColor = System.Drawing.Color.FromArgb(MyReader("ColoreRigheR"), MyReader("ColoreRigheG"), MyReader("ColoreRigheB"))
        Intestazione_Riga4.ForeColor = System.Drawing.Color.FromArgb(MyReader("ColoreRigheR"), MyReader("ColoreRigheG"), MyReader("ColoreRigheB"))
        Intestazione_Riga5.ForeColor = System.Drawing.Color.FromArgb(MyReader("ColoreRigheR"), MyReader("ColoreRigheG"), MyReader("ColoreRigheB"))

        ' Closing the reader frees ConnessioneDB for the next command; the visibility test below
        ' needs only globals.
        MyReader.Close()

        ' A full logo with logo printing enabled replaces the text header, so the name, the line
        ' and all rows are hidden. This runs last, so it overrides the visibility set earlier from
        ' the database.
        If g_VisualizzaLogoInStampaDocumenti = True And g_LogoFullAzienda = True Then
            Intestazione_RagioneSociale.Visible = False
            LineaIntestazione.Visible = False
            Intestazione_Riga1.Visible = False
            Intestazione_Riga2.Visible = False
            Intestazione_Riga3.Visible = False
            Intestazione_Riga4.Visible = False
            Intestazione_Riga5.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Runs each time the page header is laid out: the company header is rebuilt first, then the
    ''' customer block and document data are copied from the open form.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

        CaricaIntestazione()

        Cliente1.Text = F_SchedaAssistenza.RagioneSociale.Text
        Cliente2.Text = F_SchedaAssistenza.Indirizzo.Text
        ' The province is put in parentheses only when present: "12345", "Town", "PR" gives "12345
        ' Town (PR)", and a blank province gives "12345 Town".
        If Not Trim(F_SchedaAssistenza.Provincia.Text) = "" Then
            Cliente3.Text = F_SchedaAssistenza.Cap.Text & " " & F_SchedaAssistenza.Comune.Text & " (" & F_SchedaAssistenza.Provincia.Text & ")"
        Else
            Cliente3.Text = F_SchedaAssistenza.Cap.Text & " " & F_SchedaAssistenza.Comune.Text
        End If
        Cliente4.Text = F_SchedaAssistenza.Stato.Text
        ' Cliente5 gets the VAT number first and the tax code second, joined by " - " only when
        ' both exist; a blank tax code leaves just "P.Iva ...".
        If Not Trim(F_SchedaAssistenza.PartitaIva.Text) = "" Then
            Cliente5.Text = "P.Iva " & F_SchedaAssistenza.PartitaIva.Text
        End If
        If Not Trim(F_SchedaAssistenza.CodiceFiscale.Text) = "" Then
            If Not Cliente5.Text = "" Then
                Cliente5.Text = Cliente5.Text & " - C.F. " & F_SchedaAssistenza.CodiceFiscale.Text
            Else
                Cliente5.Text = "C.F. " & F_SchedaAssistenza.CodiceFiscale.Text
            End If
        End If
        ' The destination block is filled only when its name is not blank, and the phone line is
        ' added only when a number is given.
        If Not Trim(F_SchedaAssistenza.RagioneSocialeDestinazione.Text) = "" Then
            Presso1.Text = F_SchedaAssistenza.RagioneSocialeDestinazione.Text
            Presso2.Text = F_SchedaAssistenza.IndirizzoDestinazione.Text
            If Not Trim(F_SchedaAssistenza.ProvinciaDestinazione.Text) = "" Then
                Presso3.Text = F_SchedaAssistenza.CapDestinazione.Text & " " & F_SchedaAssistenza.ComuneDestinazione.Text & " (" & F_SchedaAssistenza.ProvinciaDestinazione.Text & ")"
            Else
                Presso3.Text = F_SchedaAssistenza.CapDestinazione.Text & " " & F_SchedaAssistenza.ComuneDestinazione.Text
            End If
            Presso4.Text = F_SchedaAssistenza.StatoDestinazione.Text

            If Not Trim(F_SchedaAssistenza.TelefonoDestinazione.Text) = "" Then
                Presso5.Text = "Tel. " & F_SchedaAssistenza.TelefonoDestinazione.Text
            End If
        End If

        Dim formato As String
        ' The document type is printed as the form shows it.
        TipoDocumento1.Text = F_SchedaAssistenza.TipoSchedaAssistenza.Text

        formato = g_FormatoNumerazioneDocumenti
        ' The global numbering format picks the layout: for sheet 15, "N.ro" gives "N° 15",
        ' "N.ro/AAAA" adds "/" and the four-digit year, and "N.ro/AA" keeps the characters from
        ' position 3 on, which are the last two digits of the year. Any other format leaves the
        ' label unchanged, and DateValue throws if the date text cannot be parsed.
        Select Case formato
            Case "N.ro"

                NumeroDocumento1.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text
            Case "N.ro/AAAA"

                NumeroDocumento1.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & "/" & CStr(Year(DateValue(F_SchedaAssistenza.DataSchedaAssistenza.Text)))

            Case "N.ro/AA"

                NumeroDocumento1.Text = "N° " & F_SchedaAssistenza.NumeroSchedaAssistenza.Text & "/" & Mid(CStr(Year(DateValue(F_SchedaAssistenza.DataSchedaAssistenza.Text))), 3, 4)


        End Select

        ' The date text is copied as shown on the form, with no reformatting.
        DataDocumento1.Text = F_SchedaAssistenza.DataSchedaAssistenza.Text

        If Not Trim(F_SchedaAssistenza.RagioneSocialeDestinazione.Text) = "" Then
            'presso
            LabelPresso.Visible = True
            LineaPresso.Visible = True
        End If

        ' The clause text comes from a global set elsewhere in the program.
        Clausole.Text = DichiarazioniGenerali.g_ClausoleInterventi

    End Sub

    ''' <summary>
    ''' No code is needed here, because the detail fields take their values from the reader bound as
    ''' DataSource in ReportStart.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    ''' <summary>
    ''' The report footer has no runtime logic and keeps its designer layout.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format


    End Sub


End Class
