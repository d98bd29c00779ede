' Builds, exports and prints the document's report, and drives the town, postcode and tax-code
' fields of the form. StampaPdf_Click and StampaAutomatica pick a report class from FormatoStampa
' (or the incoming-document layout), run it into Viewer1, then export it to PDF or send it to a
' printer. For ModelloX both first open ConnessioneDBL so PreparaStampaRTF can refill
' TabellaStampa, and close it after the report has run. The Trova* lookups query the Comuni table
' and fill the result controls; the key and double-click handlers copy a chosen result back and
' hide the results through ChiudiCampiRiceraComuni.
Imports System.IO
Imports System.Data.OleDb

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the current document to PDF: saves pending edits, builds the report into Viewer1,
    ''' then writes it either through a save dialog or straight to the batch export path. Any
    ''' runtime error jumps to the handler at the end, which only shows its description.
    ''' </summary>
    Public Sub StampaPdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaPdf.Click
        On Error GoTo ERR_StampaDocumento

        ' The preview is switched off and DoEvents lets the form process that change before the
        ' slow report work starts.
        VisualizzaAnteprima.Checked = False
        System.Windows.Forms.Application.DoEvents()

        If Modificato = True Then
            If MsgBox("Attenzione, il documento è stato modificato, salvarlo prima di stampare!", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.Question) = MsgBoxResult.Cancel Then
                Exit Sub
            Else
                ' NoMSGConfermaOperazione is raised only around the save so that
                ' SalvaDocumento_Click runs without its confirmation message, then lowered again
                ' so later saves ask as usual.
                NoMSGConfermaOperazione = True
                SalvaDocumento_Click("", AcceptButton)
                NoMSGConfermaOperazione = False
            End If
        End If

        ' A grid with one row or fewer counts as an empty body; ModelloX documents skip this check
        ' because their content comes from PreparaStampaRTF.
        If Righe.RowCount <= 1 And ModelloX.Checked = False Then
            MsgBox("Attenzione, per poter stampare valorizzare almeno una riga nel corpo del documento!", MsgBoxStyle.Information)
            Righe.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The name of the conditions to attach is stored per document code; a non-empty value
        ' later makes the A4 branch append the conditions pages.
        g_NomeCondizioniDaAllegare = LeggiVarString("F_OpzioniStampaDocumento_CondizioniDaAllegare_" & CodiceDocumento.Text)
        ' The connection must be open before PreparaStampaRTF runs, and it stays open while the
        ' report runs; it is closed only after the report is built.
        If ModelloX.Checked = True Then
            ConnessioneDBL.Open()
            PreparaStampaRTF()
        End If

        If DaTerzi.Checked = True Then
            ' Incoming documents print with their own layout, as in the preview and the direct print.
            g_ReportStampa = "StampaDocumentoInEntrata"
            Dim StampaDocInEntrata As New StampaDocumentoInEntrata
            StampaDocInEntrata.Run()
            Viewer1.Document = StampaDocInEntrata.Document
        Else
            ' Only the three listed format names produce a report; any other text leaves Viewer1
            ' with whatever document it held before.
            Select Case FormatoStampa.Text
                Case "A4 - Completo"
                    ' In both A4 cases the report class is StampaDocumento; only g_ReportStampa
                    ' differs, and that value also keys the remembered PDF folder below.
                    If ModelloX.Checked = False Then
                        g_ReportStampa = "StampaDocumento"
                    Else
                        g_ReportStampa = "StampaSemplificato"
                    End If
                    If g_NomeCondizioniDaAllegare <> "" Then
                        Dim StampaDoc As StampaDocumento

                        StampaDoc = New StampaDocumento()
                        StampaDoc.Run()

                        Dim StampaCondizioni As StampaCondizioniAllegate
                        StampaCondizioni = New StampaCondizioniAllegate()
                        StampaCondizioni.Run()

                        Dim i As Integer

                        ' Each page of the conditions report is appended after the document's
                        ' pages, so the exported PDF holds the document followed by the
                        ' conditions.
                        For i = 0 To StampaCondizioni.Document.Pages.Count - 1
                            StampaDoc.Document.Pages.Add(StampaCondizioni.Document.Pages(i))
                        Next i
                        Viewer1.Document = StampaDoc.Document
                    Else
                        Dim StampaDoc As StampaDocumento

                        StampaDoc = New StampaDocumento()
                        StampaDoc.Run()
                        Viewer1.Document = StampaDoc.Document
                    End If
                Case "A5 - Semplificato doppio"
                    g_ReportStampa = "StampaDocumentoA5Doppio"
                    Dim StampaDoc As StampaDocumentoA5Doppio

                    StampaDoc = New StampaDocumentoA5Doppio()
                    StampaDoc.Run()
                    Viewer1.Document = StampaDoc.Document
                Case "A5 - Semplificato"
                    g_ReportStampa = "StampaDocumentoA5Singolo"
                    Dim StampaDoc As StampaDocumentoA5Singolo

                    StampaDoc = New StampaDocumentoA5Singolo()
                    StampaDoc.Run()
                    Viewer1.Document = StampaDoc.Document
            End Select
        End If

        If ModelloX.Checked = True Then
            ConnessioneDBL.Close()
        End If

        Me.Cursor = Cursors.Default
        '------------------------------------------------------------------------------
        'Esportazione in PDF
        '------------------------------------------------------------------------------
        Dim PercorsoFilePDF As String

        ' The default folder is remembered per report name, so each layout reopens the folder last
        ' used for it.
        PercorsoFilePDF = LeggiVarString("PercorsoPredefinitoPDF_" & g_ReportStampa)

        ' In batch export mode no dialog is shown and the global path and name are used.
        If g_EsportazioneMultiplaDocumentiInPDF = False Then
            Dim FileDialog As New SaveFileDialog

            FileDialog.CreatePrompt = True
            ' The file name is built from the type, optional number plus cleaned series, and the
            ' date split at characters 1-2, 4-5 and 7-10, which assumes a day, month, four-digit
            ' year layout with one separator character between parts.
            If NumeroEsclusoDalNomeFile() Then
                FileDialog.FileName = TipoDocumento.Text & " del " & Mid(DataDocumento.Text, 1, 2) & "-" & Mid(DataDocumento.Text, 4, 2) & "-" & Mid(DataDocumento.Text, 7, 4)
            Else
                FileDialog.FileName = TipoDocumento.Text & " N° " & NumeroDocumento.Text & PulisciSerieDocumento(SerieDocumento.Text) & " del " & Mid(DataDocumento.Text, 1, 2) & "-" & Mid(DataDocumento.Text, 4, 2) & "-" & Mid(DataDocumento.Text, 7, 4)
            End If

            FileDialog.Filter = "PDF (*.pdf)|*.pdf"
            ' Falls back to the Desktop when the stored folder is empty or no longer exists.
            If System.IO.Directory.Exists(PercorsoFilePDF) = True And PercorsoFilePDF <> "" Then
                FileDialog.InitialDirectory = PercorsoFilePDF
            Else
                FileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            End If

            If FileDialog.ShowDialog() = DialogResult.OK Then
                PdfExport1.Export(Viewer1.Document, FileDialog.FileName)
                ' Only after a confirmed export is the chosen folder saved as the new default for
                ' this report.
                ScriviVarString("PercorsoPredefinitoPDF_" & g_ReportStampa, Path.GetDirectoryName(FileDialog.FileName))
                MsgBox("Esportazione Effettuata!", MsgBoxStyle.Information)
            End If
        Else
            If g_NomeFileDaEsportareInPDF = "" Then
                ' A missing batch file name is replaced with "PDF1" so the export always gets a
                ' name.
                g_NomeFileDaEsportareInPDF = "PDF1"
            End If

            PdfExport1.Export(Viewer1.Document, g_PercorsoFileDaEsportareInPDF & "\" & g_NomeFileDaEsportareInPDF)
        End If
        '------------------------------------------------------------------------------
        'Fine Esportazione in PDF
        '------------------------------------------------------------------------------

        On Error GoTo 0
        ' Exit Sub keeps the normal path from falling into the error handler label below.
        Exit Sub

ERR_StampaDocumento:
        MsgBox(Err.Description)

    End Sub


    ''' <summary>
    ''' Makes the document series usable inside a file name: slashes and backslashes become hyphens
    ''' and spaces are dropped, other characters are kept. For example "A/1 B" becomes "A-1B"; an
    ''' empty series returns an empty string.
    ''' </summary>
    Public Function PulisciSerieDocumento(ByVal StringaTMP As String) As String
        Dim Riporto As String = ""
        Dim Carattere As String = ""
        Dim CarattereDaMettere As String = ""
        Dim StringaDaRestituire As String = ""

        For i = 1 To Len(StringaTMP)
            Carattere = Mid(StringaTMP, i, 1)
            Select Case LCase(Carattere)
                Case "/"
                    CarattereDaMettere = "-"
                Case "\"
                    CarattereDaMettere = "-"
                Case " "
                    CarattereDaMettere = ""
                Case Else
                    CarattereDaMettere = Carattere
            End Select

            Riporto = Riporto & CarattereDaMettere
        Next i
        StringaDaRestituire = Riporto

        Return StringaDaRestituire
    End Function

    ''' <summary>
    ''' Builds the report like StampaPdf_Click but without the save check, the incoming-document
    ''' layout or attached conditions, and prints it directly with the configured copies and
    ''' printer.
    ''' </summary>
    Public Sub StampaAutomatica()
        Me.Cursor = Cursors.WaitCursor

        If ModelloX.Checked = True Then
            ConnessioneDBL.Open()
            PreparaStampaRTF()
        End If

        Select Case FormatoStampa.Text
            Case "A4 - Completo"

                If ModelloX.Checked = False Then
                    g_ReportStampa = "StampaDocumento"
                Else
                    g_ReportStampa = "StampaSemplificato"
                End If

                Dim StampaDoc As StampaDocumento

                StampaDoc = New StampaDocumento()
                StampaDoc.Run()
                Viewer1.Document = StampaDoc.Document
            Case "A5 - Semplificato doppio"
                g_ReportStampa = "StampaDocumentoA5Doppio"
                Dim StampaDoc As StampaDocumentoA5Doppio

                StampaDoc = New StampaDocumentoA5Doppio()
                StampaDoc.Run()
                Viewer1.Document = StampaDoc.Document
            Case "A5 - Semplificato"
                g_ReportStampa = "StampaDocumentoA5Singolo"
                Dim StampaDoc As StampaDocumentoA5Singolo

                StampaDoc = New StampaDocumentoA5Singolo()
                StampaDoc.Run()
                Viewer1.Document = StampaDoc.Document
        End Select

        If ModelloX.Checked = True Then
            ConnessioneDBL.Close()
        End If

        '-------------------------------
        'Stampo
        '-------------------------------
        Viewer1.Document.Printer.PrinterSettings.Copies = g_NumeroCopieStampaAutomaticaDocumenti

        ' Printer choice order: the printer set for automatic printing, else the stored default
        ' printer; if both are empty the document's current printer setting is kept.
        If g_StampanteStampaAutomaticaDocumenti <> "" Then
            Viewer1.Document.Printer.PrinterSettings.PrinterName = g_StampanteStampaAutomaticaDocumenti
        Else
            If g_StampantePredefinita <> "" Then
                Viewer1.Document.Printer.PrinterSettings.PrinterName = g_StampantePredefinita
            End If
        End If

        Viewer1.Document.Print(False, False)
        '-------------------------------
        'Fine Stampo
        '-------------------------------

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Empties TabellaStampa and refills it from the VRigaOFT array; it needs ConnessioneDBL
    ''' already open, which both callers do first.
    ''' </summary>
    Public Sub PreparaStampaRTF()
        Dim RigaTestoSQL As OleDbCommand
        RigaTestoSQL = New OleDbCommand

        ' Every existing row is deleted, so the table holds only the current document's lines
        ' after this call.
        g_Comando = "DELETE from TabellaStampa "

        RigaTestoSQL.CommandText = g_Comando
        RigaTestoSQL.Connection = ConnessioneDBL
        RigaTestoSQL.ExecuteNonQuery()
        RigaTestoSQL.Dispose()

        '----------------------------------------------------
        'PER TUTTE LE RIGHE DELLE OPERAZIONI

        For i = 1 To 100

            ' Rows 1 to 100 are scanned; a row is written only when both column 1 and column 6 are
            ' non-empty, so rows missing either are skipped.
            If VRigaOFT(i, 1) <> "" Then
                If VRigaOFT(i, 6) <> "" Then

                    '----------------------------------------------------
                    'Inserimento dati

                    g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Descrizione4, Descrizione5, DescrizioneMEMO) "

                    g_Comando = g_Comando & "VALUES ("

                    ' Descrizione1 is always written as an empty literal; columns 2 to 6 of the
                    ' array fill the five placeholders.
                    g_Comando = g_Comando & "'', "
                    g_Comando = g_Comando & "?, "
                    g_Comando = g_Comando & "?, "
                    g_Comando = g_Comando & "?, "
                    g_Comando = g_Comando & "?, "
                    g_Comando = g_Comando & "? "

                    g_Comando = g_Comando & ")"

                    RigaTestoSQL.CommandText = g_Comando
                    RigaTestoSQL.Connection = ConnessioneDBL
                    RigaTestoSQL.Parameters.Clear()
                    ' OleDb matches "?" placeholders by position, not by name, so these parameters
                    ' must be added in the same order as the columns listed in the INSERT.
                    RigaTestoSQL.Parameters.AddWithValue("@Descrizione2", If(VRigaOFT(i, 2), ""))
                    RigaTestoSQL.Parameters.AddWithValue("@Descrizione3", If(VRigaOFT(i, 3), ""))
                    RigaTestoSQL.Parameters.AddWithValue("@Descrizione4", If(VRigaOFT(i, 4), ""))
                    RigaTestoSQL.Parameters.AddWithValue("@Descrizione5", If(VRigaOFT(i, 5), ""))
                    ' The memo column is typed explicitly as a long Unicode string so long text is
                    ' passed as a memo value; If(..., "") turns a Nothing entry into an empty
                    ' string.
                    RigaTestoSQL.Parameters.Add("@DescrizioneMEMO", OleDbType.LongVarWChar).Value = If(VRigaOFT(i, 6), "")
                    RigaTestoSQL.ExecuteNonQuery()
                    RigaTestoSQL.Dispose()

                    'Fine Inserimento dati

                End If
            End If

        Next

        'FINE INSERIMENTO DELLE OPERAZIONI NELLA TABELLA DI STAMPA
        '-------------------------------------------------------------------

    End Sub
    ''' <summary>
    ''' Searches towns by postcode: counts the matches first, then either fills the list with every
    ''' town (two or more) or shows the single town directly; no match hides and clears the result
    ''' controls.
    ''' </summary>
    Public Sub TrovaComuniDaCap()
        Dim CmdComuni As New OleDbCommand
        Dim NumeroComuni As Integer
        Dim MyReader1 As OleDbDataReader

        ComuniTrovati.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select count(*) FROM Comuni where Cap = ? "
        ' One parameter serves both queries below, since each has a single "?" bound to the
        ' postcode.
        CmdComuni.Parameters.AddWithValue("@Cap", Cap.Text)

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        NumeroComuni = CmdComuni.ExecuteScalar
        'conto il numero di comuni

        g_Comando = "Select * FROM Comuni where Cap = ? order by comune "

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        MyReader1 = CmdComuni.ExecuteReader

        If NumeroComuni <> 0 Then
            If NumeroComuni > 1 Then

                ' In list mode CapTrovato and ProvinciaTrovata are overwritten on each row, so
                ' they end up holding the last row's values; the postcode is the same for every
                ' row.
                While MyReader1.Read = True
                    'Mostra 2 o piu comuni con stesso cap
                    ComuniTrovati.Items.Add(MyReader1("Comune"))
                    CapTrovato.Text = MyReader1("Cap")
                    ProvinciaTrovata.Text = MyReader1("Provincia")
                    ComuneTrovato.Visible = False
                    ProvinciaTrovata.Visible = True
                    CapTrovato.Visible = True
                    ComuniTrovati.Visible = True
                    ComuniTrovati.Focus()
                End While

            Else
                'Mostra un solo comune
                MyReader1.Read()
                CapTrovato.Text = MyReader1("Cap")
                ComuneTrovato.Text = MyReader1("Comune")
                ProvinciaTrovata.Text = MyReader1("Provincia")
                ComuneTrovato.Visible = True
                ProvinciaTrovata.Visible = True
                CapTrovato.Visible = True
                ComuniTrovati.Visible = False
            End If
        Else
            ChiudiCampiRiceraComuni()
        End If

        MyReader1.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub

    ''' <summary>
    ''' Same two-step search as TrovaComuniDaCap but by province; in list mode CapTrovato is not
    ''' filled, so a chosen town relies on TrovaCapDaComune to get its postcode.
    ''' </summary>
    Public Sub TrovaComuniDaProvincia()
        Dim CmdComuni As New OleDbCommand
        Dim NumeroComuni As Integer
        Dim MyReader1 As OleDbDataReader

        ComuniTrovati.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select count(*) FROM Comuni where Provincia = ? "
        CmdComuni.Parameters.AddWithValue("@Provincia", Provincia.Text)

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        NumeroComuni = CmdComuni.ExecuteScalar
        'conto il numero di comuni

        g_Comando = "Select * FROM Comuni where Provincia = ? order by Comune "

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        MyReader1 = CmdComuni.ExecuteReader

        If NumeroComuni <> 0 Then
            If NumeroComuni > 1 Then

                While MyReader1.Read = True
                    ComuniTrovati.Items.Add(MyReader1("Comune"))
                    ProvinciaTrovata.Text = MyReader1("Provincia")
                    ComuneTrovato.Visible = False
                    ProvinciaTrovata.Visible = True
                    ComuniTrovati.Visible = True
                    ComuniTrovati.Focus()
                End While

            Else
                'Mostra un solo comune
                MyReader1.Read()
                ComuneTrovato.Text = MyReader1("Comune")
                ProvinciaTrovata.Text = MyReader1("Provincia")
                ComuneTrovato.Visible = True
                ProvinciaTrovata.Visible = True
                CapTrovato.Visible = True
                ComuniTrovati.Visible = False
            End If
        Else
            ChiudiCampiRiceraComuni()
        End If

        MyReader1.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub
    ''' <summary>
    ''' Puts the postcode of the first row matching the town name into Cap; with no match Cap is
    ''' left unchanged.
    ''' </summary>
    Public Sub TrovaCapDaComune()
        Dim CmdComuni As New OleDbCommand
        Dim MyReader1 As OleDbDataReader

        ComuniTrovati.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select Cap FROM Comuni where Comune = ? "
        CmdComuni.Parameters.AddWithValue("@Comune", Comune.Text)

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        MyReader1 = CmdComuni.ExecuteReader

        If MyReader1.HasRows Then
            MyReader1.Read()
            Cap.Text = MyReader1("Cap")
        End If

        MyReader1.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub

    ''' <summary>
    ''' The postcode search runs on each key release only while the town is still empty.
    ''' </summary>
    Private Sub Cap_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Cap.KeyUp

        If Comune.Text = "" Then
            TrovaComuniDaCap()
        End If

    End Sub

    ''' <summary>
    ''' Hides the four result controls and clears their text, so a later selection never reuses an
    ''' old postcode or province.
    ''' </summary>
    Public Sub ChiudiCampiRiceraComuni()
        ComuneTrovato.Visible = False
        ProvinciaTrovata.Visible = False
        CapTrovato.Visible = False
        ComuniTrovati.Visible = False
        ComuneTrovato.Text = ""
        ProvinciaTrovata.Text = ""
        CapTrovato.Text = ""
        ComuniTrovati.Text = ""
    End Sub

    ''' <summary>
    ''' Copies the selected town with the postcode and province of the last search; an empty
    ''' postcode, as after a province search, is looked up by town name before the results are
    ''' closed.
    ''' </summary>
    Private Sub ComuniTrovati_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ComuniTrovati.DoubleClick
        If ComuniTrovati.SelectedItems.Count > 0 Then
            Cap.Text = CapTrovato.Text
            Comune.Text = ComuniTrovati.SelectedItem.ToString
            Provincia.Text = ProvinciaTrovata.Text
            If Cap.Text = "" Then
                TrovaCapDaComune()
            End If
            ChiudiCampiRiceraComuni()
            Stato.Focus()
        End If

    End Sub

    Private Sub ComuniTrovati_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComuniTrovati.KeyPress
        'scoprire carattere della tastiera
        Dim ks As Short = Asc(e.KeyChar)
        ' Enter (13) accepts the selected town, or closes the results when nothing is selected;
        ' Escape (27) closes them and returns to the town field.
        If ks = 13 Then
            If ComuniTrovati.SelectedItems.Count > 0 Then
                ' Values are uppercased when the address is all uppercase, so the address block
                ' keeps one style; an empty address also counts as uppercase here.
                If Indirizzo.Text = UCase(Indirizzo.Text) Then
                    Cap.Text = UCase(CapTrovato.Text)
                    Comune.Text = UCase(ComuniTrovati.SelectedItem.ToString)
                    Provincia.Text = UCase(ProvinciaTrovata.Text)
                Else
                    Cap.Text = CapTrovato.Text
                    Comune.Text = ComuniTrovati.SelectedItem.ToString
                    Provincia.Text = ProvinciaTrovata.Text
                End If

                If Cap.Text = "" Then
                    TrovaCapDaComune()
                End If
                ChiudiCampiRiceraComuni()
                Stato.Focus()
            Else
                ChiudiCampiRiceraComuni()
                Comune.Focus()
            End If
        End If
        If ks = 27 Then
            ChiudiCampiRiceraComuni()
            Comune.Focus()
        End If

        Dim c As Integer = Convert.ToInt32(e.KeyChar)
        ' Marking Enter as handled keeps the key press from being processed further by the list
        ' box.
        e.Handled = (c = 13)
    End Sub

    ''' <summary>
    ''' The province search runs only while both town and postcode are empty, so it never overrides
    ''' a more specific search.
    ''' </summary>
    Private Sub Provincia_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Provincia.KeyUp

        If Comune.Text = "" And Cap.Text = "" Then
            TrovaComuniDaProvincia()
        End If

    End Sub
    ''' <summary>
    ''' Looks up a town by exact name and shows the first match in the single-result controls; with
    ''' no match the results are hidden and cleared.
    ''' </summary>
    Public Sub TrovaComuneDaComune()
        Dim CmdComuni As New OleDbCommand
        Dim MyReader1 As OleDbDataReader

        ComuniTrovati.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        g_Comando = "Select * FROM Comuni where Comune = ? "
        CmdComuni.Parameters.AddWithValue("@Comune", Comune.Text)

        CmdComuni.CommandText = g_Comando
        CmdComuni.Connection = ConnessioneDBCOMUNI
        MyReader1 = CmdComuni.ExecuteReader

        If MyReader1.HasRows Then
            MyReader1.Read()
            CapTrovato.Text = MyReader1("Cap")
            ComuneTrovato.Text = MyReader1("Comune")
            ProvinciaTrovata.Text = MyReader1("Provincia")
            ComuneTrovato.Visible = True
            ProvinciaTrovata.Visible = True
            CapTrovato.Visible = True
            ComuniTrovati.Visible = False
        Else
            ChiudiCampiRiceraComuni()
        End If

        MyReader1.Close()

        ConnessioneDBCOMUNI.Close()

    End Sub

    ''' <summary>
    ''' The town search runs only while province and postcode are both empty.
    ''' </summary>
    Private Sub Comune_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Comune.KeyUp

        If Provincia.Text = "" And Cap.Text = "" Then
            TrovaComuneDaComune()
        End If

    End Sub


    ''' <summary>
    ''' Decides whether the entered data is enough to create a customer record. It needs a VAT
    ''' number or tax code; for an Italian or empty country the VAT number must pass ControllaPIVA
    ''' and the tax code must pass either ControllaCF or ControllaPIVA. Other countries skip these
    ''' checks. Finally a company name or surname is required.
    ''' </summary>
    Function ControlloPerVerificareSeCreareAnagrafica() As Boolean
        Dim Risposta As Boolean = True

        If Trim(PartitaIva.Text) = "" And Trim(CodiceFiscale.Text) = "" Then
            Risposta = False
        Else
            ' The country counts as Italian for "IT", "ITA", "ITALIA" in any letter case, or when
            ' left empty.
            If UCase(Trim(Stato.Text)) = "IT" Or Trim(Stato.Text) = "" Or UCase(Trim(Stato.Text)) = "ITALIA" Or UCase(Trim(Stato.Text)) = "ITA" Then
                If Trim(PartitaIva.Text) <> "" Then
                    If ControllaPIVA(PartitaIva.Text) = False Then
                        Risposta = False
                    End If
                End If

                If Trim(CodiceFiscale.Text) <> "" Then
                    If ControllaCF(CodiceFiscale.Text) = False And ControllaPIVA(CodiceFiscale.Text) = False Then
                        Risposta = False
                    End If
                End If
            End If
        End If

        If Risposta = True Then
            If Trim(RagioneSociale.Text) = "" And Trim(Cognome.Text) = "" Then
                Risposta = False
            End If
        End If

        Return Risposta
    End Function
    Private Sub CodiceFiscale_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CodiceFiscale.KeyUp
        ' The tax code is checked only at 16 characters; any other length resets the field to
        ' white, so partial typing is never marked red.
        If Len(CodiceFiscale.Text) = 16 Then
            If ControllaCF(CodiceFiscale.Text) = False Then
                'codice errato
                CodiceFiscale.BackColor = Color.Red
            Else
                CodiceFiscale.BackColor = Color.White
            End If
        Else
            CodiceFiscale.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Turns the VAT field red when ControllaPIVA rejects it and leaves the colour unchanged
    ''' otherwise; errors raised during the check are ignored.
    ''' </summary>
    Public Sub ControlloPIva()
        'guardi se PartitaIva è valida
        On Error Resume Next
        If ControllaPIVA(PartitaIva.Text) = False Then
            'codice errato
            PartitaIva.BackColor = Color.Red
        End If

        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Turns the tax-code field red only when it has 16 characters and ControllaCF rejects it; the
    ''' colour is not reset, and errors are ignored.
    ''' </summary>
    Public Sub ControlloCF()
        'guardi se CodiceFiscale è valido
        On Error Resume Next
        If Len(CodiceFiscale.Text) = 16 Then
            If ControllaCF(CodiceFiscale.Text) = False Then
                'codice errato
                CodiceFiscale.BackColor = Color.Red
            End If
        End If
        On Error GoTo 0
    End Sub
End Class
