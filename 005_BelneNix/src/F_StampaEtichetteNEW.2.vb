' Provides the label-printing window: on load it styles the grids, fills the printer and
' label-name lists, creates default label configurations when none exist, restores the last
' printer and label, and fills the grid from the calling screen's data. The caller name in
' g_ChiChiamaStampaEtichetteNEW must be set before the form opens. It drives the button captions,
' which grid is loaded and the keys used to store settings. Closing saves those settings under the
' same keys and clears the caller name.
Imports System.Data.OleDb
Imports BelneNix.DrawEffects 'serve per trasformare una immagine in scala di grigio !
Imports ZXing
Imports ZXing.Common

Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form


    Private Sub F_StampaEtichette_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The keys combine computer name and caller name, so each workstation and each calling
        ' screen keeps its own printer and label choice.
        Call ScriviVarString(My.Computer.Name & "_" & g_ChiChiamaStampaEtichetteNEW & "_" & "Stampante", Stampante.Text)
        Call ScriviVarString(My.Computer.Name & "_" & g_ChiChiamaStampaEtichetteNEW & "_" & "NomeEtichetta", NomeEtichetta.Text)
        ' This must follow the two saves, because their keys read this variable; a later opening
        ' without a caller disables ImportaDati.
        g_ChiChiamaStampaEtichetteNEW = ""
    End Sub

    Private Sub F_StampaEtichette_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Dim Colonna As Integer

        If GrigliaEtichette.CurrentCell Is Nothing Then
            Exit Sub
        End If
        ' Backspace and Ctrl+C leave before CellaModificata is set, so they do not count as edits.
        If e.KeyChar = Chr(8) Or e.KeyChar = Chr(3) Then                  '8=BackSpace, 3=Copia  '(anche tab e invio 9 13)
            Exit Sub
        End If

        Colonna = GrigliaEtichette.CurrentCell.ColumnIndex
        If Colonna = 0 Then
            ' Only in the first column is Enter swallowed; in other columns it passes through and
            ' still marks the cell as modified.
            If e.KeyChar = Chr(13) Then 'se invio , non imposto il carattere inviato per evitare che entri nella cella !
                e.Handled = True
            End If
        End If
        CellaModificata = True

    End Sub


    ' As in F_EsportazioneInvioXML: the window is fixed at its size, Windows scales MinimumSize/MaximumSize
    ' with the form's font scaling (AutoScaleMode), Mono does not and cut off the edge of the window.
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        MyBase.ScaleControl(factor, specified)
        ' After base scaling, minimum and maximum are pinned to the scaled size, so the window
        ' cannot be resized.
        MinimumSize = Size : MaximumSize = Size
    End Sub

    Private Sub F_StampaEtichette_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim ToolTipPulsanteConfigurazioneEtichette As System.Windows.Forms.ToolTip

        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Stampa Etichette"

        'Creo il tooltip per il piglsante
        ToolTipPulsanteConfigurazioneEtichette = New System.Windows.Forms.ToolTip()
        ToolTipPulsanteConfigurazioneEtichette.SetToolTip(Me.ApriConfigurazioneEtichette, "Apri la configurazione etichette ...")

        If g_ChiChiamaStampaEtichetteNEW <> "" Then
            ImportaDati.Enabled = True
        Else
            ImportaDati.Enabled = False
        End If

        'IMPOSTO LA FORMATTAZIONE DELLE GRIGLIE
        Me.GrigliaEtichette.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Regular)
        Me.GrigliaEtichette.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.Griglia.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0F, System.Drawing.FontStyle.Regular)
        Me.Griglia.DefaultCellStyle.ForeColor = System.Drawing.Color.Black

        ' Document callers match no case here, so the button and TextBox6 keep their designer
        ' text.
        Select Case g_ChiChiamaStampaEtichetteNEW
            Case "F_SchedaArticolo"
                ImportaDati.Text = "Importa dati Articolo"
                Me.TextBox6.Text = "Barcode/QRCode"
            Case "F_Magazzino"
                ImportaDati.Text = "Importa Articoli"
                Me.TextBox6.Text = "Barcode/QRCode"
            Case "F_SchedaAnagrafica"
                ImportaDati.Text = "Importa dati Anagrafica"
                Me.TextBox6.Text = "QRCode"
            Case "F_ElencoAnagrafiche"
                ImportaDati.Text = "Importa Anagrafiche"
                Me.TextBox6.Text = "QRCode"
        End Select

        '---------------------
        'CARICO STAMPANTI
        '---------------------
        Call CaricaStampanti()

        '---------------------
        'CARICO NOMI ETICHETTE
        '---------------------
        Call CaricaNomiEtichette()

        Call DimensionaGriglia()

        'Se non esiste configurazione etichette creo una configurazione di default
        If NomeEtichetta.Items.Count <= 1 Then
            Call CreaConfigurazioniEtichetteDefault()
            Call CaricaNomiEtichette()
        End If

        If g_ChiChiamaStampaEtichetteNEW = "Documento_StampaIntestatario" Then
            CampoAltroTMP = LeggiVarString("LabelCampoAltro_Anagrafica")
            ' An empty stored label falls back to "Altro".
            If CampoAltroTMP = "" Then CampoAltroTMP = "Altro"
        End If

        ' These keys match those written on closing, e.g. computer PC1 and caller F_Magazzino give
        ' "PC1_F_Magazzino_Stampante". The lists are loaded first, so the restored text can match
        ' an entry.
        Stampante.Text = LeggiVarString(My.Computer.Name & "_" & g_ChiChiamaStampaEtichetteNEW & "_" & "Stampante")
        NomeEtichetta.Text = LeggiVarString(My.Computer.Name & "_" & g_ChiChiamaStampaEtichetteNEW & "_" & "NomeEtichetta")


        Call CaricaComboCorrispondenzaCampi()

        ' A caller not listed here leaves the grid unfilled.
        Select Case g_ChiChiamaStampaEtichetteNEW
            Case "F_SchedaArticolo", "F_Magazzino"
                Call AggiornaGrigliaArticoli()
            Case "F_SchedaAnagrafica", "F_ElencoAnagrafiche"
                Call AggiornaGrigliaAnagrafiche()
            Case "Documento_StampaRigheDocumento"
                Call AggiornaGrigliaRigheDocumento()
            Case "Documento_StampaIntestatario"
                Call AggiornaGrigliaIntestatarioDocumento()
            Case "Documento_StampaDestinazione"
                Call AggiornaGrigliaDestinazioneDocumento()
        End Select
        Call CaricaSelezionePredefinitaTipologieCombo()
        ' With KeyPreview off, the form's KeyPress handler does not receive keys typed into child
        ' controls.
        Me.KeyPreview = False

    End Sub


End Class
