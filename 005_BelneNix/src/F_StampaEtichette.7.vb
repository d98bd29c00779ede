' Restores the built-in label layouts, creates EAN13 barcodes for listed articles that lack one,
' and manages the hint labels over the search text boxes. The reset path deletes the stored
' layouts, inserts three presets in one batch and reloads the configuration combo while
' NonEseguireAggiornaAnteprima is raised. Barcode creation walks the rows of
' GrigliaStampaEtichette. It writes each new code into the grid, and also passes it to
' FunzioniGenerali when the first cell holds a positive number. Selecting a tab switches which
' buttons and panels are active, and two timers run one-shot delayed actions.
Imports ActiveReports
Imports ActiveReports.Document
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Math
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types

Partial Public Class F_StampaEtichette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wipes every stored configuration with a positive indice, inserts three fixed presets and
    ''' refreshes the combo. It asks for confirmation first, and the default button is No.
    ''' </summary>
    Private Sub ReimpostaConfigurazioniDefault_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ReimpostaConfigurazioniDefault.LinkClicked

        Dim Comando As New MySqlCommand

        ' DefaultButton2 puts the focus on No, so pressing Enter cancels the reset without
        ' changing any data.
        If MsgBox("Attenzione, reimpostare le configurazioni di default?" + vbCrLf + "(questa operazione cancellerà le configurazioni esistenti e ricreerà quelle di default)", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Nothing) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Runs the same handler as the new-configuration control before the table is rewritten, so
        ' the editing state does not stay bound to a row that is about to be deleted.
        NuovaConfigurazione_Click("", AcceptButton)

        ' Only rows whose indice is greater than zero are removed; a row with indice zero or lower
        ' survives the reset.
        g_Comando = "DELETE from TabellaConfigurazioniStampaEtichette where indice > 0 "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Each INSERT lists the name plus 38 numeric columns, and the VALUES lines below must
        ' follow the same order. If a column is added here, a value must be added at the same
        ' position in all three statements.
        g_Comando = "INSERT INTO TabellaConfigurazioniStampaEtichette (NomeConfigurazione, NumeroColonne, NumeroRighe, DistanzaTraColonne, DistanzaTraRighe, MargineSinistro, MargineSuperiore, XBarcode, XCodiceArticolo, XDescrizioneArticolo, XDescrizioneLibera, XPrezzo, YBarcode, YCodiceArticolo, YDescrizioneArticolo, YDescrizioneLibera, YPrezzo, LBarcode, HBarcode, DBarcode, DCodiceArticolo, DDescrizioneArticolo, DDescrizioneLibera, DPrezzo, CCodiceArticolo, CDescrizioneArticolo, CDescrizioneLibera, CPrezzo, VisualizzaBarcode, VisualizzaBarcodeNumerico, VisualizzaCodiceArticolo, VisualizzaDescrizioneArticolo, VisualizzaDescrizioneLibera, VisualizzaPrezzo, GBarcodeNumerico, GCodiceArticolo, GDescrizioneArticolo, GDescrizioneLibera, GPrezzo) "
        g_Comando = g_Comando & "VALUES ("
        ' The name matches the grid values below: NumeroColonne 3 times NumeroRighe 8 gives the 24
        ' labels in the title.
        g_Comando = g_Comando & "'24 Etichette 3x8', "

        g_Comando = g_Comando & "3, "
        g_Comando = g_Comando & "8, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        ' These values fill, in order, the X, Y, L/H, D and C columns for barcode, code,
        ' description, free text and price. Zero is stored where an element has no position.
        g_Comando = g_Comando & "20, "
        g_Comando = g_Comando & "10, "
        g_Comando = g_Comando & "10, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "10, "
        g_Comando = g_Comando & "3, "
        g_Comando = g_Comando & "22, "
        g_Comando = g_Comando & "25, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "28, "
        g_Comando = g_Comando & "30, "
        g_Comando = g_Comando & "20, "
        g_Comando = g_Comando & "8, "
        g_Comando = g_Comando & "8, "
        g_Comando = g_Comando & "8, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "8, "
        g_Comando = g_Comando & "15, "
        g_Comando = g_Comando & "15, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "15, "
        ' The Visualizza columns start here. This preset stores 1 for barcode, numeric barcode,
        ' code, description and price, and 0 for free description.
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "1, "
        ' All five G columns are stored as 0 in this preset.
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0 "
        ' The statements are joined with semicolons so that all three presets go to the server in
        ' the single ExecuteNonQuery below.
        g_Comando = g_Comando & "); "

        ' INSERT stampe predefinite
        g_Comando = g_Comando & "INSERT INTO TabellaConfigurazioniStampaEtichette (NomeConfigurazione, NumeroColonne, NumeroRighe, DistanzaTraColonne, DistanzaTraRighe, MargineSinistro, MargineSuperiore, XBarcode, XCodiceArticolo, XDescrizioneArticolo, XDescrizioneLibera, XPrezzo, YBarcode, YCodiceArticolo, YDescrizioneArticolo, YDescrizioneLibera, YPrezzo, LBarcode, HBarcode, DBarcode, DCodiceArticolo, DDescrizioneArticolo, DDescrizioneLibera, DPrezzo, CCodiceArticolo, CDescrizioneArticolo, CDescrizioneLibera, CPrezzo, VisualizzaBarcode, VisualizzaBarcodeNumerico, VisualizzaCodiceArticolo, VisualizzaDescrizioneArticolo, VisualizzaDescrizioneLibera, VisualizzaPrezzo, GBarcodeNumerico, GCodiceArticolo, GDescrizioneArticolo, GDescrizioneLibera, GPrezzo) "
        g_Comando = g_Comando & "VALUES ("
        ' Here 4 columns times 10 rows gives the 40 labels in the title.
        g_Comando = g_Comando & "'40 Etichette 4x10', "

        g_Comando = g_Comando & "4, "
        g_Comando = g_Comando & "10, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        ' XBarcode is 11, and the X values for code, description, free text and price are all 0 in
        ' this preset.
        g_Comando = g_Comando & "11, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "5, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "19, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "22, "
        g_Comando = g_Comando & "30, "
        g_Comando = g_Comando & "15, "
        g_Comando = g_Comando & "8, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "8, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "8, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "15, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "15, "
        ' The Visualizza values are 1, 1, 0, 1, 0, 1. The article-code flag is 0 here, unlike the
        ' first preset, so only barcode, numeric barcode, description and price carry a 1.
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0 "
        g_Comando = g_Comando & "); "

        g_Comando = g_Comando & "INSERT INTO TabellaConfigurazioniStampaEtichette (NomeConfigurazione, NumeroColonne, NumeroRighe, DistanzaTraColonne, DistanzaTraRighe, MargineSinistro, MargineSuperiore, XBarcode, XCodiceArticolo, XDescrizioneArticolo, XDescrizioneLibera, XPrezzo, YBarcode, YCodiceArticolo, YDescrizioneArticolo, YDescrizioneLibera, YPrezzo, LBarcode, HBarcode, DBarcode, DCodiceArticolo, DDescrizioneArticolo, DDescrizioneLibera, DPrezzo, CCodiceArticolo, CDescrizioneArticolo, CDescrizioneLibera, CPrezzo, VisualizzaBarcode, VisualizzaBarcodeNumerico, VisualizzaCodiceArticolo, VisualizzaDescrizioneArticolo, VisualizzaDescrizioneLibera, VisualizzaPrezzo, GBarcodeNumerico, GCodiceArticolo, GDescrizioneArticolo, GDescrizioneLibera, GPrezzo) "
        g_Comando = g_Comando & "VALUES ("
        ' Here 2 columns times 6 rows gives 12 labels. This is the only preset with non-zero
        ' margins: MargineSinistro 5 and MargineSuperiore 13.
        g_Comando = g_Comando & "'Frontalini 2x6', "

        g_Comando = g_Comando & "2, "
        g_Comando = g_Comando & "6, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "5, "
        g_Comando = g_Comando & "13, "
        ' All X values and YBarcode are 0. The barcode size columns that follow (LBarcode,
        ' HBarcode, DBarcode) are also 0.
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "5, "
        g_Comando = g_Comando & "12, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "19, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "12, "
        g_Comando = g_Comando & "12, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "26, "
        g_Comando = g_Comando & "30, "
        g_Comando = g_Comando & "30, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "10, "
        ' Both barcode Visualizza flags are 0 while code, description and price are 1, so no
        ' barcode value is enabled for this preset.
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "1, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "0, "
        ' GPrezzo is 1 only in this preset; every other G value in the three inserts is 0.
        g_Comando = g_Comando & "1 "
        g_Comando = g_Comando & "); "


        ' The whole batch runs in one call. If the server rejects any statement, the earlier
        ' DELETE has already been committed as a separate command.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' The flag is raised only for the duration of the combo reload and cleared immediately
        ' after, so code that checks it can skip preview updates while the list is being filled.
        NonEseguireAggiornaAnteprima = True
        CaricaComboConfigurazione()
        NonEseguireAggiornaAnteprima = False

        ' The log write is skipped entirely when g_DisabilitaLogOperazioni is set. The timestamp
        ' is passed as a string in the current culture's date format.
        If Not g_DisabilitaLogOperazioni Then FunzioniGenerali.ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Ripristino configurazioni stampa etichette di default", False)

        F_MsgBox.Show()

    End Sub

    ''' <summary>
    ''' Gives a random EAN13 code to every listed row whose barcode cell is empty, after
    ''' confirmation and a prompt for a fixed prefix.
    ''' </summary>
    Private Sub CreaBarcodeATuttiGliArticoli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreaBarcodeATuttiGliArticoli.Click

        Dim Barcode As String
        Dim i As Integer
        Dim ParteFissaBarcode As String

        ' The loop below never processes the last grid row. A grid with a single row therefore
        ' counts as having no articles.
        If GrigliaStampaEtichette.RowCount <= 1 Then
            MsgBox("Nessun articolo presente in elenco!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione, creare ed associare barcode EAN13 a tutti gli articoli presenti nell'elenco che non hanno alcun barcode associato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The prefix is trimmed and cut to at most 7 characters; for example, an input of
        ' 1234567890 becomes 1234567 before being passed to CreaBarcodeEAN13Random.
        ParteFissaBarcode = Trim(InputBox("Parte fissa barcode (max 7)", "Parte Fissa"))
        If ParteFissaBarcode.Length > 7 Then
            ParteFissaBarcode = Mid(ParteFissaBarcode, 1, 7)
        End If

        ProgressBarMenu.Value = 0
        ' Maximum is RowCount - 1 but Value only reaches RowCount - 2. With 5 rows, Maximum is 4
        ' and the bar shows 0 to 3 before being reset.
        ProgressBarMenu.Maximum = GrigliaStampaEtichette.RowCount - 1

        For i = 0 To GrigliaStampaEtichette.RowCount - 2

            ' Column 7 holds the barcode. Rows that already have any non-blank value there are
            ' left unchanged.
            If Trim(GrigliaStampaEtichette.Rows(i).Cells(7).FormattedValue) = "" Then

                Barcode = FunzioniGenerali.CreaBarcodeEAN13Random(Trim(ParteFissaBarcode))

                ' Only a positive number in column 0 leads to a database association, using column
                ' 1 as the second argument. A row with a non-numeric or zero first cell gets the
                ' barcode in the grid only.
                If Val(GrigliaStampaEtichette.Rows(i).Cells(0).FormattedValue) > 0 Then
                    FunzioniGenerali.AssociaBarcodeAdArticolo(CLng(Val(GrigliaStampaEtichette.Rows(i).Cells(0).FormattedValue)), CStr(GrigliaStampaEtichette.Rows(i).Cells(1).FormattedValue), Barcode)
                End If


                ' The grid cell is updated even when no association was written, so the displayed
                ' list can show barcodes that are not stored for that row.
                GrigliaStampaEtichette.Rows(i).Cells(7).Value = Barcode
            End If

            ProgressBarMenu.Value = i
            ProgressBarMenu.Refresh()

        Next

        ' After the loop the bar is reset to zero, and F_MsgBox is shown as the completion notice.
        ProgressBarMenu.Value = 0
        ProgressBarMenu.Refresh()

        F_MsgBox.Show()

    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' LabelCampo1 acts as a hint laid over Campo1. Clicking it hides the hint and moves focus to
    ''' the box underneath, and the same four-handler pattern repeats for every search field below.
    ''' </summary>
    Private Sub LabelCampo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo1.Click
        LabelCampo1.Visible = False
        Campo1.Focus()
    End Sub

    ''' <summary>
    ''' Entering the box hides the hint. Existing text is fully selected so that typing replaces it.
    ''' </summary>
    Private Sub Campo1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.GotFocus
        LabelCampo1.Visible = False
        If Not Campo1.Text = "" Then Campo1.SelectAll()
    End Sub

    ''' <summary>
    ''' On leaving, the hint returns only if the box was left empty.
    ''' </summary>
    Private Sub Campo1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.LostFocus
        If Campo1.Text = "" Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Covers text changed by code while the box is unfocused, such as a reset: the hint reappears
    ''' when the text becomes empty and focus is elsewhere.
    ''' </summary>
    Private Sub Campo1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.TextChanged
        If Campo1.Text = "" And Not Campo1.Focused Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same hint handling as Campo1, applied to Campo2.
    ''' </summary>
    Private Sub LabelCampo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo2.Click
        LabelCampo2.Visible = False
        Campo2.Focus()
    End Sub

    Private Sub Campo2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.GotFocus
        LabelCampo2.Visible = False
        If Not Campo2.Text = "" Then Campo2.SelectAll()
    End Sub

    Private Sub Campo2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.LostFocus
        If Campo2.Text = "" Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' When Campo2 is cleared while unfocused, its hint reappears; while focused, the hint stays
    ''' hidden even if the box is empty.
    ''' </summary>
    Private Sub Campo2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.TextChanged
        If Campo2.Text = "" And Not Campo2.Focused Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same hint handling, applied to Campo3.
    ''' </summary>
    Private Sub LabelCampo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo3.Click
        LabelCampo3.Visible = False
        Campo3.Focus()
    End Sub

    Private Sub Campo3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.GotFocus
        LabelCampo3.Visible = False
        If Not Campo3.Text = "" Then Campo3.SelectAll()
    End Sub

    Private Sub Campo3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.LostFocus
        If Campo3.Text = "" Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If
    End Sub

    Private Sub Campo3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.TextChanged
        If Campo3.Text = "" And Not Campo3.Focused Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same hint handling, applied to Campo4.
    ''' </summary>
    Private Sub LabelCampo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo4.Click
        LabelCampo4.Visible = False
        Campo4.Focus()
    End Sub

    Private Sub Campo4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.GotFocus
        LabelCampo4.Visible = False
        If Not Campo4.Text = "" Then Campo4.SelectAll()
    End Sub

    Private Sub Campo4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.LostFocus
        If Campo4.Text = "" Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If
    End Sub

    Private Sub Campo4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.TextChanged
        If Campo4.Text = "" And Not Campo4.Focused Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same hint handling, applied to Campo5.
    ''' </summary>
    Private Sub LabelCampo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo5.Click
        LabelCampo5.Visible = False
        Campo5.Focus()
    End Sub

    Private Sub Campo5_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5.GotFocus
        LabelCampo5.Visible = False
        If Not Campo5.Text = "" Then Campo5.SelectAll()
    End Sub

    Private Sub Campo5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5.LostFocus
        If Campo5.Text = "" Then
            LabelCampo5.Visible = True
        Else
            LabelCampo5.Visible = False
        End If
    End Sub

    Private Sub Campo5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5.TextChanged
        If Campo5.Text = "" And Not Campo5.Focused Then
            LabelCampo5.Visible = True
        Else
            LabelCampo5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same hint handling, applied to the Codice search box.
    ''' </summary>
    Private Sub LabelCodice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        Codice.Focus()
    End Sub

    Private Sub Codice_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Codice.GotFocus
        LabelCodice.Visible = False
        If Not Codice.Text = "" Then Codice.SelectAll()
    End Sub

    Private Sub Codice_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Codice.LostFocus
        If Codice.Text = "" Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    Private Sub Codice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Codice.TextChanged
        If Codice.Text = "" And Not Codice.Focused Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same hint handling, applied to the Descrizione search box.
    ''' </summary>
    Private Sub LabelDescrizione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDescrizione.Click
        LabelDescrizione.Visible = False
        Descrizione.Focus()
    End Sub

    Private Sub Descrizione_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.GotFocus
        LabelDescrizione.Visible = False
        If Not Descrizione.Text = "" Then Descrizione.SelectAll()
    End Sub

    Private Sub Descrizione_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.LostFocus
        If Descrizione.Text = "" Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
    End Sub

    Private Sub Descrizione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.TextChanged
        If Descrizione.Text = "" And Not Descrizione.Focused Then
            LabelDescrizione.Visible = True
        Else
            LabelDescrizione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Hint handling for the lower price bound. Unlike the text fields, this box also reformats its
    ''' content when focus leaves.
    ''' </summary>
    Private Sub LabelPrezzoDa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPrezzoDa.Click
        LabelPrezzoDa.Visible = False
        PrezzoDa.Focus()
    End Sub

    Private Sub PrezzoDa_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoDa.GotFocus
        LabelPrezzoDa.Visible = False
        If Not PrezzoDa.Text = "" Then PrezzoDa.SelectAll()
    End Sub

    Private Sub PrezzoDa_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoDa.LostFocus
        If PrezzoDa.Text = "" Then
            LabelPrezzoDa.Visible = True
        Else
            LabelPrezzoDa.Visible = False
            ' The text is converted to a number and rewritten with g_DecimaliPrezzo decimals in
            ' the current culture. For example, a value read as 3.5 with 2 decimals becomes 3.50.
            ' The rewrite raises TextChanged, which keeps the hint hidden because the text is not
            ' empty.
            PrezzoDa.Text = FormatNumber(FunzioniGenerali.ConvertiInNumero(PrezzoDa.Text), g_DecimaliPrezzo)
        End If
    End Sub

    Private Sub PrezzoDa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoDa.TextChanged
        If PrezzoDa.Text = "" And Not PrezzoDa.Focused Then
            LabelPrezzoDa.Visible = True
        Else
            LabelPrezzoDa.Visible = False
        End If
    End Sub

    Private Sub LabelPrezzoA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPrezzoA.Click
        LabelPrezzoA.Visible = False
        PrezzoA.Focus()
    End Sub

    Private Sub PrezzoA_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoA.GotFocus
        LabelPrezzoA.Visible = False
        If Not PrezzoA.Text = "" Then PrezzoA.SelectAll()
    End Sub

    ''' <summary>
    ''' The upper price bound applies the same reformatting as PrezzoDa when focus leaves with text
    ''' present.
    ''' </summary>
    Private Sub PrezzoA_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoA.LostFocus
        If PrezzoA.Text = "" Then
            LabelPrezzoA.Visible = True
        Else
            LabelPrezzoA.Visible = False
            PrezzoA.Text = FormatNumber(FunzioniGenerali.ConvertiInNumero(PrezzoA.Text), g_DecimaliPrezzo)
        End If
    End Sub

    Private Sub PrezzoA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoA.TextChanged
        If PrezzoA.Text = "" And Not PrezzoA.Focused Then
            LabelPrezzoA.Visible = True
        Else
            LabelPrezzoA.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The selected-articles counter turns green when its text converts to a number greater than
    ''' zero. Zero, or text that converts to zero, shows it in dim gray.
    ''' </summary>
    Private Sub LabelArticoliSelezionati_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelArticoliSelezionati.TextChanged
        Dim Colore As Color
        If FunzioniGenerali.ConvertiInNumero(LabelArticoliSelezionati.Text) > 0 Then
            LabelArticoliSelezionati.ForeColor = Color.Green
        Else
            LabelArticoliSelezionati.ForeColor = Color.DimGray
        End If

    End Sub

    ''' <summary>
    ''' Fires once: it focuses the grid, makes the cell in column 2 of the first row current, and
    ''' then stops itself. The grid must have at least one row when it ticks.
    ''' </summary>
    Private Sub TimerFocusGriglia_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerFocusGriglia.Tick
        GrigliaStampaEtichette.Focus()
        GrigliaStampaEtichette.CurrentCell = GrigliaStampaEtichette.Item(2, 0)
        TimerFocusGriglia.Stop()
        TimerFocusGriglia.Enabled = False
    End Sub

    ''' <summary>
    ''' Tab index 0 is the article list and enables only list editing; any other tab enables preview
    ''' and printing instead. The two panels are swapped to match.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As TabControlEventArgs) Handles TabControl1.Selected

        If e.TabPageIndex = 0 Then

            AggiornaAnteprima.Enabled = False
            Stampa.Enabled = False
            Inserisci.Enabled = True
            ResetElenco.Enabled = True

            ComponentiElenco.Visible = True
            ComponentiStampa.Visible = False

        Else

            AggiornaAnteprima.Enabled = True
            Stampa.Enabled = True
            Inserisci.Enabled = False
            ResetElenco.Enabled = False

            ComponentiElenco.Visible = False
            ComponentiStampa.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' A one-shot timer that returns the progress bar to zero after a delay and then disables
    ''' itself.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' The selected count is recalculated on mouse release over each filter option. A change made
    ''' with the keyboard does not raise MouseUp, so it does not update the label here.
    ''' </summary>
    Private Sub Tutti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tutti.MouseUp
        ValorizzaLabelArticoliSelezionati()
    End Sub

    Private Sub SoloArticoli_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloArticoli.MouseUp
        ValorizzaLabelArticoliSelezionati()
    End Sub

    ''' <summary>
    ''' Same recalculation as for Tutti and SoloArticoli, triggered from the composite-articles
    ''' option.
    ''' </summary>
    Private Sub SoloArticoliComposti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloArticoliComposti.MouseUp
        ValorizzaLabelArticoliSelezionati()
    End Sub


End Class
