' Shows a print preview for whichever report the global g_ReportStampa names. The load handler
' creates that report class, runs it and gives its document to Viewer1, appending condition pages
' for document reports when g_NomeCondizioniDaAllegare is set. On load it also adds a toolbar
' button with Id 42, which Viewer1_ToolClick recognises in order to export the shown document to
' PDF through PdfExport1. Settings come from globals set before the form opens: the report name,
' the conditions name, the copy count and the default printer. The last export folder for each
' report is read with LeggiVarString and saved with ScriviVarString.
Imports DataDynamics.ActiveReports.Toolbar
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Viewer
Imports System.IO

Public Class F_AnteprimaDiStampa

    Private Sub F_AnteprimaDiStampa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form icon is replaced only when the global flag says a shared icon has been set;
        ' otherwise the designer's icon stays.
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        ' From here on, a failing statement is skipped and the next one runs, so a failed report
        ' run or toolbar change leaves a partly set-up preview instead of raising an error.
        On Error Resume Next

        ' The viewer is placed at the form's origin and given the form's outer size once, at load
        ' time.
        Me.Viewer1.Top = 0
        Me.Viewer1.Left = 0
        Me.Viewer1.Height = Me.Height
        Me.Viewer1.Width = Me.Width

        'Aggiungo il pulsante per l'esportazione in PDF del documento
        Dim BtnSavePDF As New Button
        BtnSavePDF.ButtonStyle = ButtonStyle.DropDown
        BtnSavePDF.Caption = "Esporta in PDF"
        ' Viewer1_ToolClick tests for this same Id 42 to recognise the export button, so the two
        ' values must be changed together.
        BtnSavePDF.Id = 42
        ' The button is added at the end of the tools collection, so existing tools such as the
        ' one at index 2 keep their positions.
        Me.Viewer1.Toolbar.Tools.Add(BtnSavePDF)
        'Altero il button stampa cambiandone la Descrizione
        Me.Viewer1.Toolbar.Tools(2).Caption = "Stampa"


        'Verifico quale report è stato selezionato
        'e quindi richiamo il report
        Select Case g_ReportStampa

            ' Every branch follows the same order: create the report, call Run to build its pages,
            ' then give its Document to the viewer, because the document is only filled by Run.
            Case "StampaRiBa"
                Dim RptDocumento As New StampaRiba
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document

            Case "StampaLiquidazioneIva"
                Dim RptDocumento As New StampaLiquidazioneIva
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document

            Case "StampaRegistroIva"
                Dim RptDocumento As New StampaRegistroIva
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document

            Case "StampaProvvigioniAgenti"
                Dim RptDocumento As New StampaProvvigioniAgenti
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document

            Case "StampaSchedaProduzione"
                Dim RptDocumento As New StampaSchedaProduzione
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document

            Case "StampaListinoPrezzi"
                Dim RptDocumento As New StampaListinoPrezzi
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document

            ' Both keys run the same StampaDocumento class and share the copy-count setting below.
            Case "StampaDocumento", "StampaSemplificato"
                ' A non-empty conditions name means the general sales conditions pages must follow
                ' the document's own pages.
                If g_NomeCondizioniDaAllegare <> "" Then
                    'Stampo il RPT del Documento e successivamente il RPT che contiene le condizioni generali di vendita
                    Dim RptDocumento As New StampaDocumento
                    RptDocumento.Run()

                    ' The VAT-number global chooses the conditions report: on an exact match with
                    ' this one value StampaCondizioniAllegate_JalteTor is used, and any other
                    ' value uses StampaCondizioniAllegate.
                    If g_PIva = "02624910697" Then
                        Dim RptCondizioni_JalteTor As New StampaCondizioniAllegate_JalteTor
                        RptCondizioni_JalteTor.Run()
                        Dim j As Integer
                        ' Pages are copied one at a time from index 0 to Count-1, so they keep
                        ' their order after the document's pages; for example, a 2-page document
                        ' plus 3 condition pages gives 5 pages, with the conditions as pages 3 to
                        ' 5. With zero condition pages the loop runs from 0 to -1 and adds
                        ' nothing.
                        For j = 0 To RptCondizioni_JalteTor.Document.Pages.Count - 1

                            RptDocumento.Document.Pages.Add(RptCondizioni_JalteTor.Document.Pages.Item(j))

                        Next j

                    Else
                        Dim RptCondizioni As New StampaCondizioniAllegate
                        RptCondizioni.Run()
                        Dim j As Integer
                        For j = 0 To RptCondizioni.Document.Pages.Count - 1

                            RptDocumento.Document.Pages.Add(RptCondizioni.Document.Pages.Item(j))

                        Next j
                    End If

                    ' The viewer receives the document only after the condition pages have been
                    ' appended, so the preview and any export include them.
                    Me.Viewer1.Document = RptDocumento.Document
                Else
                    Dim RptDocumento As New StampaDocumento
                    RptDocumento.Run()
                    Me.Viewer1.Document = RptDocumento.Document
                End If

                ' The copy count is set after either branch has assigned the document; only the
                ' document reports in this case, the incoming-document case and the two A5 cases
                ' use g_NumeroCopieStampaDocumento.
                Me.Viewer1.Document.Printer.PrinterSettings.Copies = g_NumeroCopieStampaDocumento


            Case "StampaDocumentoInEntrata"
                ' Incoming documents are merged the same way but always with
                ' StampaCondizioniAllegate, with no VAT-number check.
                If g_NomeCondizioniDaAllegare <> "" Then
                    'Stampo il RPT del Documento e successivamente il RPT che contiene le condizioni generali di vendita
                    Dim RptDocumento As New StampaDocumentoInEntrata
                    RptDocumento.Run()
                    Dim RptCondizioni As New StampaCondizioniAllegate
                    RptCondizioni.Run()
                    Dim j As Integer
                    For j = 0 To RptCondizioni.Document.Pages.Count - 1

                        RptDocumento.Document.Pages.Add(RptCondizioni.Document.Pages.Item(j))

                    Next j

                    Me.Viewer1.Document = RptDocumento.Document
                Else
                    Dim RptDocumento As New StampaDocumentoInEntrata
                    RptDocumento.Run()
                    Me.Viewer1.Document = RptDocumento.Document
                End If
                Me.Viewer1.Document.Printer.PrinterSettings.Copies = g_NumeroCopieStampaDocumento

            ' The double and single A5 layouts are separate report classes, and both take the
            ' document copy count.
            Case "StampaDocumentoA5Doppio"
                Dim RptDocumento As New StampaDocumentoA5Doppio
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document
                Me.Viewer1.Document.Printer.PrinterSettings.Copies = g_NumeroCopieStampaDocumento
            Case "StampaDocumentoA5Singolo"
                Dim RptDocumento As New StampaDocumentoA5Singolo
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document
                Me.Viewer1.Document.Printer.PrinterSettings.Copies = g_NumeroCopieStampaDocumento

            Case "StampaEtichettaPacco"
                Dim RptDocumento As New StampaEtichettaPacco
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document

            Case "StampaSchedaSpostamentoArticoli"
                Dim RptDocumento As New StampaSchedaSpostamentoArticoli
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document

            Case "StampaSituazionePagamenti"
                Dim RptDocumento As New StampaSituazionePagamenti
                RptDocumento.Run()
                Me.Viewer1.Document = RptDocumento.Document

            Case "StampaCommessa"
                Dim RptCommessa As New StampaCommessa
                RptCommessa.Run()
                Me.Viewer1.Document = RptCommessa.Document

            Case "StampaDiarioPresenze"
                Dim RptDiarioPresenze As New StampaDiarioPresenze
                RptDiarioPresenze.Run()
                Me.Viewer1.Document = RptDiarioPresenze.Document

            Case "StampaSchedaAutomezzo"
                Dim RptSchedaAutomezzo As New StampaSchedaAutomezzo
                RptSchedaAutomezzo.Run()
                Me.Viewer1.Document = RptSchedaAutomezzo.Document

            Case "StampaEtichette"
                Dim RptEtichette As New StampaEtichette
                RptEtichette.Run()
                Me.Viewer1.Document = RptEtichette.Document

            Case "StampaSollecitoPagamento"
                Dim RptSollecito As New StampaSollecitoPagamento
                RptSollecito.Run()
                Me.Viewer1.Document = RptSollecito.Document

            Case "StampaCalendarioAppuntamenti"
                Dim RptCalendario As New StampaCalendarioAppuntamenti
                RptCalendario.Run()
                Me.Viewer1.Document = RptCalendario.Document

            ' The conditions report can also be previewed by itself, without a host document.
            Case "StampaCondizioniAllegate"
                Dim RptCondizioni As New StampaCondizioniAllegate
                RptCondizioni.Run()
                Me.Viewer1.Document = RptCondizioni.Document

            Case "StampaEstrattoContoClientiFornitori"
                Dim RptEstrattoConto As New StampaEstrattoContoClientiFornitori
                RptEstrattoConto.Run()
                Me.Viewer1.Document = RptEstrattoConto.Document

            Case "StampaEtichettaPacco4"
                Dim RptEtichettaPacco As New StampaEtichettaPacco4
                RptEtichettaPacco.Run()
                Me.Viewer1.Document = RptEtichettaPacco.Document

            Case "StampaAccettazione"
                Dim RptAccettazione As New StampaAccettazione
                RptAccettazione.Run()
                Me.Viewer1.Document = RptAccettazione.Document

            Case "StampaSchedaRiparazione"
                Dim RptSchedaRiparazione As New StampaSchedaRiparazione
                RptSchedaRiparazione.Run()
                Me.Viewer1.Document = RptSchedaRiparazione.Document

            Case "StampaModuloUscita"
                Dim RptModuloUscita As New StampaModuloUscita
                RptModuloUscita.Run()
                Me.Viewer1.Document = RptModuloUscita.Document

            Case "StampaSchedaIntervento"
                Dim RptSchedaIntervento As New StampaSchedaIntervento
                RptSchedaIntervento.Run()
                Me.Viewer1.Document = RptSchedaIntervento.Document

            Case "StampaDettaglioLotti"
                Dim RptDettaglioLotti As New StampaDettaglioLotti
                RptDettaglioLotti.Run()
                Me.Viewer1.Document = RptDettaglioLotti.Document

            Case "StampaScadenzario"
                Dim RptScadenzario As New StampaScadenzario
                RptScadenzario.Run()
                Me.Viewer1.Document = RptScadenzario.Document

            Case "StampaEvasioneArticoli"
                Dim RptEvasioneArticoli As New StampaEvasioneArticoli
                RptEvasioneArticoli.Run()
                Me.Viewer1.Document = RptEvasioneArticoli.Document

            Case "StampaSchedaAnagrafica"
                Dim RptSchedaAnagrafica As New StampaSchedaAnagrafica
                RptSchedaAnagrafica.Run()
                Me.Viewer1.Document = RptSchedaAnagrafica.Document

            ' An unknown report name shows an error and closes the form; execution still reaches
            ' the printer step below, and any error there is skipped by Resume Next.
            Case Else
                MsgBox("Attenzione, report impostato per il documento non presente!", MsgBoxStyle.Critical)
                Me.Close()
        End Select
        'Verifico se è stata impostata la stampante di default 
        If g_StampantePredefinita <> "" Then
            Me.Viewer1.Document.Printer.PrinterSettings.PrinterName = g_StampantePredefinita
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' This handler runs for every toolbar click, but only the button with Id 42 is acted on here.
    ''' </summary>
    Private Sub Viewer1_ToolClick(ByVal sender As Object, ByVal e As DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs) Handles Viewer1.ToolClick
        ' Any error jumps to err_Save, which shows its description and then continues with the
        ' statement after the one that failed.
        On Error GoTo err_Save

        If e.Tool.Id = 42 Then
            ' The key is "PercorsoPredefinitoPDF_" followed by the report name, so each report
            ' remembers its own export folder.
            Dim PercorsoPredefinito As String = LeggiVarString("PercorsoPredefinitoPDF_" & g_ReportStampa)
            Dim SaveFileDialog As New System.Windows.Forms.SaveFileDialog
            ' The dialog asks before creating a file that does not yet exist.
            SaveFileDialog.CreatePrompt = True

            ' Only "StampaDocumento" builds its name from the F_Documenti form;
            ' "StampaSemplificato" uses the same report but gets "Pdf Export".
            If g_ReportStampa = "StampaDocumento" Then
                If F_Documenti.NumeroEsclusoDalNomeFile() Then
                    ' Mid takes characters 1-2, 4-5 and 7-10 of the date text, which suits a
                    ' dd/mm/yyyy layout: dd/mm/yyyy becomes dd-mm-yyyy, so the slashes never reach
                    ' the file name. The document number is left out when NumeroEsclusoDalNomeFile
                    ' returns True.
                    SaveFileDialog.FileName = F_Documenti.TipoDocumento.Text & " del " & Mid(F_Documenti.DataDocumento.Text, 1, 2) & "-" & Mid(F_Documenti.DataDocumento.Text, 4, 2) & "-" & Mid(F_Documenti.DataDocumento.Text, 7, 4)
                Else
                    SaveFileDialog.FileName = F_Documenti.TipoDocumento.Text & " N° " & F_Documenti.NumeroDocumento.Text & " del " & Mid(F_Documenti.DataDocumento.Text, 1, 2) & "-" & Mid(F_Documenti.DataDocumento.Text, 4, 2) & "-" & Mid(F_Documenti.DataDocumento.Text, 7, 4)
                End If
            Else
                SaveFileDialog.FileName = "Pdf Export"
            End If


            ' Because And evaluates both sides, Directory.Exists is always called; a remembered
            ' folder that is empty or no longer exists falls back to the Desktop.
            If System.IO.Directory.Exists(PercorsoPredefinito) = True And PercorsoPredefinito <> "" Then
                SaveFileDialog.InitialDirectory = PercorsoPredefinito
            Else
                SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            End If

            SaveFileDialog.Filter = "PDF (*.pdf)|*.pdf"

            ' On Cancel nothing is exported and the remembered folder stays as it was.
            If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then


                ' The export takes the viewer's whole current document, including any appended
                ' condition pages.
                Me.PdfExport1.Export(Me.Viewer1.Document, SaveFileDialog.FileName)
                ' The chosen file's folder is stored back under the same per-report key, so the
                ' next export of this report opens there.
                ScriviVarString("PercorsoPredefinitoPDF_" & g_ReportStampa, System.IO.Path.GetDirectoryName(SaveFileDialog.FileName))
                MsgBox("Esportazione Effettuata!", MsgBoxStyle.Information)
            End If
        End If

        On Error GoTo 0
        Exit Sub
err_Save:
        MsgBox(Err.Description)
        ' Resume Next continues after the failing statement, so once the error message has been
        ' shown the remaining statements of the block still run, including the folder save and the
        ' completion message.
        Resume Next
    End Sub
End Class
