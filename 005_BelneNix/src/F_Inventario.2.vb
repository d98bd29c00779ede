' Manages the inventory window's lifecycle and its input checks. When shown, it restores the saved
' size from a shared ini file. On activation, it puts back the grid's scroll position and selected
' row, held in PrimaRigaVisualizzata and RigaSelezionata. On close, it saves the form's
' dimensions. On load, it sets up labels, tooltips and the warehouse combos, proposes a number,
' and may load an inventory whose index was left in g_IndiceInventario. ControllaCampi and
' VerificaModificato gate saving, and VerificaModificato relies on RegistrazioneCompletata, which
' the save handler sets.
Imports zxing
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class F_Inventario
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

#End Region

#Region "Variabili"

#End Region

#Region "Form"

    Private Sub F_Inventario_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Carica la posizione impostata
        If System.IO.File.Exists(g_CartellaCondivisa & "\" & "ResizeForm.ini") Then
            ' Full = "No" uses the stored Width and Height and centers the form. "Si" maximizes
            ' it. Any other value, or a missing file, keeps the designer size.
            If LeggiSuIni(g_CartellaCondivisa & "\" & "ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\" & "ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\" & "ResizeForm.ini", Me.Name, "Height", "", False)
                ' Integer division centers the form in the working area. For example, a working
                ' height of 1040 and a form height of 600 give Top = 520 - 300 = 220.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\" & "ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If
    End Sub

    Private Sub F_Inventario_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ReimpostaPosizioneGriglia()
    End Sub

    Public Sub ReimpostaPosizioneGriglia()

        ' Errors are ignored so that a stored row index beyond the current row count does nothing
        ' instead of raising.
        On Error Resume Next

        'Reimposta la posizione della griglia
        If PrimaRigaVisualizzata <> Nothing Then Griglia.FirstDisplayedScrollingRowIndex = PrimaRigaVisualizzata
        ' Both checks compare with Nothing, which an Integer 0 equals, so a stored index of 0 is
        ' treated as unset.
        If RigaSelezionata <> Nothing Then
            Griglia.Focus()
            Griglia.Rows(RigaSelezionata).Selected = True
            ' Copies the first cell of the restored row into IndiceSelezione, keeping the field in
            ' step with the selection.
            IndiceSelezione.Text = Griglia.Rows(RigaSelezionata).Cells(0).FormattedValue
            Griglia.Focus()
        End If

        On Error GoTo 0

    End Sub

    Private Sub F_Inventario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        'Modifica la larghezza della colonna descrizione
        If Griglia.ColumnCount = 0 Then Exit Sub
        ' The description column absorbs all extra form width: a 1280 px form gives 290 px, and
        ' each added pixel widens the column by one.
        Griglia.Columns("Descrizione").Width = Me.Width - 1280 + 290

    End Sub

    Private Sub F_Inventario_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Errors are suppressed so that closing the preview form or saving the size cannot stop
        ' the form from closing.
        On Error Resume Next

        F_AnteprimaDiStampa.Close()

        'Salva le dimensioni del form
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)

        On Error GoTo 0

    End Sub

    Private Sub F_Inventario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm

        Me.Text = "BelneNix    -    Inventario"
        DataRiferimentoInventario.BackColor = g_ColoreCampiObbligatori

        'Tooltip sui pulsanti di ricerca
        Dim toolTip1 As New ToolTip()
        toolTip1.SetToolTip(ImpostaQtaAZero, "Imposta tutte le quantità effettive a zero")
        toolTip1.SetToolTip(CercaIniziali, "Cerca da iniziali")
        toolTip1.SetToolTip(CercaInQualunqueParte, "Cerca in qualunque parte del campo")

        'Imposta il font della griglia articoli
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        PrezzoDaListino.TabStop = False
        PrezzoMedio.TabStop = False

        CercaIniziali.TabStop = False
        CercaInQualunqueParte.TabStop = False
        CercaEsatta.TabStop = False

        'Svuota la datatable degli articoli da impostare come da riallineare
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Clear()
        DataTableArticoliDaImpostareComeDaRiallinare.TableName = "ArticoliDaImpostareComeDaRiallinare"
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Add("Codice", Type.GetType("System.String"))
        DataTableArticoliDaImpostareComeDaRiallinare.Rows.Clear()

        DataInventario.Text = Now.Date
        ProponiNumeroInventario()

        'Carica le etichette dei campi
        LabelCampo1.Text = Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1) & " ..."
        LabelCampo2.Text = Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1) & " ..."
        LabelCampo3.Text = Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1) & " ..."
        LabelCampo4.Text = Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1) & " ..."

        CaricaComboArticoli()

        CaricaMagazzini()

        ' With a single warehouse, the combo is disabled and its label greyed, so the only
        ' warehouse can't be changed.
        If g_EsistenzaPiuMagazzini = True Then
            Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino
        Else
            Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver
        End If

        CodiceMagazzino.Text = g_CodiceMagazzino

        'Se è stato eseguito un riallinea
        If g_IndiceInventario <> Nothing Then
            PulisciCampi()
            Indice.Text = g_IndiceInventario
            CaricaInventario()
            g_IndiceInventario = Nothing
        End If

        AggiornaGriglia()

        'Inventario salvato
        Modificato = False

    End Sub

    Public Sub CaricaMagazzini()

        On Error Resume Next

        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()
        Magazzino.Text = ""
        Magazzino.Items.Clear()

        ' Reads VMagazzini rows 1 to 20 and stops at the first empty code. Codes and descriptions
        ' are added in parallel, so the two combos share indexes.
        If g_EsistenzaPiuMagazzini = True Then
            Dim i As Integer
            For i = 1 To 20
                If VMagazzini(i, 1) <> "" Then
                    CodiceMagazzino.Items.Add(VMagazzini(i, 1))
                    Magazzino.Items.Add(VMagazzini(i, 2))
                Else
                    Exit For
                End If
            Next i
        Else
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
        End If

        CodiceMagazzino.Text = g_CodiceMagazzino
        Magazzino.Text = g_DescrizioneMagazzino

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Yes saves and returns True only if RegistrazioneCompletata is set. No returns True, which
    ''' means discard. Cancel leaves the default False.
    ''' </summary>
    Public Function VerificaModificato() As Boolean
        Select Case MsgBox("Salvare le modifiche apportate?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                SalvaInventario_Click("", AcceptButton)
                If RegistrazioneCompletata = True Then
                    VerificaModificato = True
                Else
                    VerificaModificato = False
                End If
            Case MsgBoxResult.No
                VerificaModificato = True
            Case MsgBoxResult.Cancel
        End Select
    End Function

    ''' <summary>
    ''' Checks run in order and stop at the first failure, focusing the field that caused it.
    ''' </summary>
    Public Function ControllaCampi() As Boolean

        ControllaCampi = True

        If IsDateCris(DataInventario.Text) = False Then
            MsgBox("Attenzione data inventario non corretta!", MsgBoxStyle.Critical)
            DataInventario.Focus()
            ControllaCampi = False
            Exit Function
        End If

        If IsDateCris(DataRiferimentoInventario.Text) = False Then
            MsgBox("Attenzione inserire correttamente la data di riferimento inventario!", MsgBoxStyle.Critical)
            DataRiferimentoInventario.Focus()
            ControllaCampi = False
            Exit Function
        End If

        ' Val gives 0 for non-numeric text, so both "abc" and "0" fail this check.
        If Val(NumeroInventario.Text) <= 0 Then
            MsgBox("Attenzione numero inventario non corretto!", MsgBoxStyle.Critical)
            NumeroInventario.Focus()
            ControllaCampi = False
            Exit Function
        End If

        ' At least one of the two purchase-price methods must be chosen before saving.
        If PrezzoDaListino.Checked = False And PrezzoMedio.Checked = False Then
            MsgBox("Attenzione, selezionare il tipo di calcolo del prezzo d'acquisto!", MsgBoxStyle.Critical)
            ControllaCampi = False
            PrezzoDaListino.Focus()
            Exit Function
        End If

    End Function

#End Region

End Class
