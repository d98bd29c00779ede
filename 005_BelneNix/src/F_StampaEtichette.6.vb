' Loads a saved label-sheet layout from the database into the form's fields, limits the numeric
' layout fields to digit keys, and rebuilds a print preview whenever a layout field or option
' changes. Every change handler calls AggiornaAnteprimaEtichetta, which does not draw anything
' itself: it shows a covering panel and starts or restarts Timer1, and the real rebuild happens in
' Timer1_Tick. There a StampaEtichette document is run and handed to Viewer1. A burst of
' keystrokes therefore ends in one rebuild after the timer interval. The flags
' NonEseguireAggiornaAnteprima and CliccatoPulsanteAggiornaAnteprima decide whether automatic
' refresh is suppressed, and printing sends the document currently in the viewer to the printer.
Imports MySql.Data.MySqlClient

Partial Public Class F_StampaEtichette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every layout control from the row whose indice matches IndiceConfigurazione, then asks
    ''' for a preview refresh. It uses the shared ConnessioneDB, which must already be open, and it
    ''' overwrites the shared g_Comando. If no row matches, the controls keep their previous values,
    ''' but the refresh request is still made.
    ''' </summary>
    Public Sub CaricaDatiConfigurazione()
        Dim MyCommand As New MySqlCommand
        ' Val turns the index text into a number before it is joined into the query, so "12" gives
        ' indice = 12, "12abc" also gives 12, and an empty box gives 0.
        g_Comando = " select * from TabellaConfigurazioniStampaEtichette where indice = " & Val(IndiceConfigurazione.Text) & " "
        MyCommand.CommandText = g_Comando
        MyCommand.Connection = ConnessioneDB

        Dim MyReaderP As MySqlDataReader
        MyReaderP = MyCommand.ExecuteReader()
        ' Only the first row returned is read. Columns other than DBarcode and the G flags are
        ' copied without a NULL check, so those columns must hold values.
        If MyReaderP.HasRows = True Then
            MyReaderP.Read()

            NomeConfigurazione.Text = MyReaderP("NomeConfigurazione")

            NumeroColonne.Text = MyReaderP("NumeroColonne")

            NumeroRighe.Text = MyReaderP("NumeroRighe")

            DistanzaTraColonne.Text = MyReaderP("DistanzaTraColonne")

            DistanzaTraRighe.Text = MyReaderP("DistanzaTraRighe")

            MargineSinistro.Text = MyReaderP("MargineSinistro")

            MargineSuperiore.Text = MyReaderP("MargineSuperiore")

            XBarcode.Text = MyReaderP("XBarcode")
            XCodiceArticolo.Text = MyReaderP("XCodiceArticolo")
            XDescrizioneArticolo.Text = MyReaderP("XDescrizioneArticolo")
            XDescrizioneLibera.Text = MyReaderP("XDescrizioneLibera")
            XPrezzo.Text = MyReaderP("XPrezzo")

            YBarcode.Text = MyReaderP("YBarcode")
            YCodiceArticolo.Text = MyReaderP("YCodiceArticolo")
            YDescrizioneArticolo.Text = MyReaderP("YDescrizioneArticolo")
            YDescrizioneLibera.Text = MyReaderP("YDescrizioneLibera")
            YPrezzo.Text = MyReaderP("YPrezzo")

            LBarcode.Text = MyReaderP("LBarcode")

            HBarcode.Text = MyReaderP("HBarcode")


            ' A NULL DBarcode falls back to 8 rather than being copied.
            If IsDBNull(MyReaderP("DBarcode")) = False Then
                DBarcode.Text = MyReaderP("DBarcode")
            Else
                DBarcode.Text = 8
            End If


            DCodiceArticolo.Text = MyReaderP("DCodiceArticolo")
            DDescrizioneArticolo.Text = MyReaderP("DDescrizioneArticolo")
            DDescrizioneLibera.Text = MyReaderP("DDescrizioneLibera")
            DPrezzo.Text = MyReaderP("DPrezzo")

            CCodiceArticolo.Text = MyReaderP("CCodiceArticolo")
            CDescrizioneArticolo.Text = MyReaderP("CDescrizioneArticolo")
            CDescrizioneLibera.Text = MyReaderP("CDescrizioneLibera")
            CPrezzo.Text = MyReaderP("CPrezzo")

            ' Each stored flag goes through Converti10 before it sets the Checked state of its
            ' check box.
            VisualizzaBarcode.Checked = Converti10(MyReaderP("VisualizzaBarcode"))
            VisualizzaBarcodeNumerico.Checked = Converti10(MyReaderP("VisualizzaBarcodeNumerico"))
            VisualizzaCodiceArticolo.Checked = Converti10(MyReaderP("VisualizzaCodiceArticolo"))
            VisualizzaDescrizioneArticolo.Checked = Converti10(MyReaderP("VisualizzaDescrizioneArticolo"))
            VisualizzaDescrizioneLibera.Checked = Converti10(MyReaderP("VisualizzaDescrizioneLibera"))
            VisualizzaPrezzo.Checked = Converti10(MyReaderP("VisualizzaPrezzo"))


            ' Only GBarcodeNumerico is tested for NULL, and it stands for all five G columns. When
            ' it has a value, the other four are read as well. When it is NULL, all five boxes are
            ' cleared.
            If IsDBNull(MyReaderP("GBarcodeNumerico")) = False Then
                GBarcodeNumerico.Checked = Converti10(MyReaderP("GBarcodeNumerico"))
                GCodiceArticolo.Checked = Converti10(MyReaderP("GCodiceArticolo"))
                GDescrizioneArticolo.Checked = Converti10(MyReaderP("GDescrizioneArticolo"))
                GDescrizioneLibera.Checked = Converti10(MyReaderP("GDescrizioneLibera"))
                GPrezzo.Checked = Converti10(MyReaderP("GPrezzo"))
            Else
                GBarcodeNumerico.Checked = False
                GCodiceArticolo.Checked = False
                GDescrizioneArticolo.Checked = False
                GDescrizioneLibera.Checked = False
                GPrezzo.Checked = False
            End If

        End If
        ' The reader is closed before the refresh request, which frees the shared connection for
        ' other commands. MySqlConnection allows only one open reader at a time.
        MyReaderP.Close()

        ' This request is subject to the same suppression rules as any other change, so it may do
        ' nothing when many articles are selected.
        AggiornaAnteprimaEtichetta()

    End Sub

    ''' <summary>
    ''' Accepts only the digits 0 to 9 and Backspace (code 8). Anything else, including minus and
    ''' decimal separators, is swallowed, so typing can only produce non-negative whole numbers. The
    ''' filter acts on typing only; text set from code, as in CaricaDatiConfigurazione, is not
    ''' checked.
    ''' </summary>
    Private Sub NumeroColonne_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroColonne.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The same digit-and-Backspace filter repeats for each grid and margin field below.
    ''' </summary>
    Private Sub NumeroRighe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroRighe.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub DistanzaTraColonne_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DistanzaTraColonne.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub DistanzaTraRighe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DistanzaTraRighe.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub MargineSinistro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MargineSinistro.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub MargineSuperiore_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MargineSuperiore.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The X position fields use the same filter.
    ''' </summary>
    Private Sub XBarcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles XBarcode.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub XCodiceArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles XCodiceArticolo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub XDescrizioneArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles XDescrizioneArticolo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub XDescrizioneLibera_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles XDescrizioneLibera.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub XPrezzo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles XPrezzo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The Y position fields use the same filter, so an offset can never be typed as negative.
    ''' </summary>
    Private Sub YBarcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles YBarcode.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub YCodiceArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles YCodiceArticolo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub YDescrizioneArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles YDescrizioneArticolo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub YDescrizioneLibera_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles YDescrizioneLibera.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub YPrezzo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles YPrezzo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The D fields use the same filter.
    ''' </summary>
    Private Sub DCodiceArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DCodiceArticolo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub DDescrizioneArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DDescrizioneArticolo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub DDescrizioneLibera_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DDescrizioneLibera.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub DPrezzo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DPrezzo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The C fields use the same filter.
    ''' </summary>
    Private Sub CCodiceArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CCodiceArticolo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub CDescrizioneArticolo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CDescrizioneArticolo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub CDescrizioneLibera_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CDescrizioneLibera.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub CPrezzo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CPrezzo.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Debounces preview rebuilds. Each call only arms Timer1, and the rebuild itself runs later in
    ''' Timer1_Tick.
    ''' </summary>
    Public Sub AggiornaAnteprimaEtichetta()

        ' Automatic refresh is skipped when NonEseguireAggiornaAnteprima is set or more than 100
        ' articles are selected, unless the refresh button has raised
        ' CliccatoPulsanteAggiornaAnteprima. For example, with 150 articles selected, typing in
        ' MargineSinistro does nothing, but clicking AggiornaAnteprima goes ahead. Or and And do
        ' not short-circuit, so ConvertiInNumero runs on every call.
        If (NonEseguireAggiornaAnteprima Or ConvertiInNumero(LabelArticoliSelezionati.Text) > 100) And CliccatoPulsanteAggiornaAnteprima = False Then Exit Sub

        ' Timer1.Enabled doubles as the "rebuild pending" marker. When nothing is pending, the
        ' stale preview is covered and the countdown starts.
        If Timer1.Enabled = False Then
            PanelCopriAnteprima.Visible = True
            Timer1.Enabled = True
            Timer1.Start()
        Else
            ' A rebuild is already pending, so stopping and starting again resets the countdown.
            ' Only the last call in a quick series leads to a tick.
            Timer1.Stop()
            Timer1.Enabled = False
            Timer1.Enabled = True
            Timer1.Start()
        End If
    End Sub


    ''' <summary>
    ''' Each option check box asks for a refresh when the mouse button is released over it. The G
    ''' boxes below follow the same pattern.
    ''' </summary>
    Private Sub VisualizzaBarcode_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaBarcode.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub VisualizzaBarcodeNumerico_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaBarcodeNumerico.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub VisualizzaCodiceArticolo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaCodiceArticolo.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub VisualizzaDescrizioneArticolo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaDescrizioneArticolo.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub VisualizzaDescrizioneLibera_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaDescrizioneLibera.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub VisualizzaPrezzo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaPrezzo.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub GBarcodeNumerico_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GBarcodeNumerico.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub GCodiceArticolo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GCodiceArticolo.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub GDescrizioneArticolo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GDescrizioneArticolo.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub GDescrizioneLibera_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GDescrizioneLibera.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub GPrezzo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GPrezzo.MouseUp
        AggiornaAnteprimaEtichetta()
    End Sub

    ''' <summary>
    ''' KeyUp comes after the KeyPress filter, so a refresh is requested on every key release, even
    ''' for rejected keys or arrow keys. The debounce keeps this to one rebuild.
    ''' </summary>
    Private Sub MargineSinistro_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MargineSinistro.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub DistanzaTraColonne_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DistanzaTraColonne.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub NumeroRighe_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumeroRighe.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub DistanzaTraRighe_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DistanzaTraRighe.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub MargineSuperiore_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MargineSuperiore.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub NumeroColonne_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumeroColonne.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub XBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XBarcode.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub YBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles YBarcode.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub LBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LBarcode.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub HBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HBarcode.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    ''' <summary>
    ''' DBarcode, LBarcode and HBarcode trigger a refresh like the other fields.
    ''' </summary>
    Private Sub DBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DBarcode.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub XCodiceArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XCodiceArticolo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub YCodiceArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles YCodiceArticolo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub DCodiceArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DCodiceArticolo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub CCodiceArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CCodiceArticolo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub XDescrizioneArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XDescrizioneArticolo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub YDescrizioneArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles YDescrizioneArticolo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub DDescrizioneArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DDescrizioneArticolo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub CDescrizioneArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CDescrizioneArticolo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub XDescrizioneLibera_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XDescrizioneLibera.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub YDescrizioneLibera_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles YDescrizioneLibera.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub DDescrizioneLibera_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DDescrizioneLibera.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub CDescrizioneLibera_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CDescrizioneLibera.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub XPrezzo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XPrezzo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub YPrezzo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles YPrezzo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub DPrezzo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DPrezzo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub CPrezzo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CPrezzo.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    ''' <summary>
    ''' The row and column of the first label on the sheet also affect the preview, so their changes
    ''' refresh it too.
    ''' </summary>
    Private Sub NumeroRigaPrimaEtichetta_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumeroRigaPrimaEtichetta.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    Private Sub NumeroColonnaPrimaEtichetta_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NumeroColonnaPrimaEtichetta.KeyUp
        AggiornaAnteprimaEtichetta()
    End Sub

    ''' <summary>
    ''' Builds the preview once the countdown ends. Errors are skipped statement by statement, so a
    ''' failure in Run or in the assignment still reaches the lines that stop the timer and uncover
    ''' the preview.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next

        ' A fresh document object is created for each rebuild.
        Dim PrintDoc As New StampaEtichette


        ' Run must come before reading Document, because the viewer is given whatever Run has
        ' produced.
        PrintDoc.Run()
        Viewer1.Document = PrintDoc.Document

        ' Stopping makes the timer one-shot. Setting Enabled to False also tells
        ' AggiornaAnteprimaEtichetta that no rebuild is pending, so the next change starts a new
        ' countdown instead of resetting one.
        Timer1.Stop()
        Timer1.Enabled = False

        PanelCopriAnteprima.Visible = False

        ' Restores normal error raising for the rest of the handler.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Forces a refresh past the automatic-refresh guard, but only for up to 500 labels. For
    ''' example, 501 labels shows the message and leaves the preview unchanged.
    ''' </summary>
    Private Sub AggiornaAnteprima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaAnteprima.Click
        If ConvertiInNumero(LabelEtichetteDaStampare.Text) > 500 Then
            MsgBox("Attenzione, non è possibile stampare più di 500 etichette alla volta!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The wait cursor is reset as soon as the timer is armed, so it does not stay up while the
        ' preview is built. The rebuild happens later, on the tick.
        Cursor = Cursors.WaitCursor

        ' The flag is raised only for this one call, where the guard in AggiornaAnteprimaEtichetta
        ' reads it. It is lowered straight afterwards, so later automatic refreshes are suppressed
        ' again.
        CliccatoPulsanteAggiornaAnteprima = True
        AggiornaAnteprimaEtichetta()
        CliccatoPulsanteAggiornaAnteprima = False

        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Prints the document the viewer currently holds, which is the last preview built. If a
    ''' rebuild is still pending, the earlier document is the one printed.
    ''' </summary>
    Private Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click

        ' The license type must not equal "SollerixRead" for printing to go ahead.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Errors from printing, for example when no preview has been built yet and Document is
        ' Nothing, are skipped without a message.
        On Error Resume Next

        Viewer1.Document.Print()
        On Error GoTo 0

    End Sub

End Class
