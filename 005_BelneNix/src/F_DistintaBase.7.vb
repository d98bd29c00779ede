Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports BelneNix.ListinoDett

Partial Public Class F_DistintaBase
    Inherits System.Windows.Forms.Form

    Private Sub F_DistintaBase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        Dim ComandoSQL As New MySqlCommand
        Dim ReadArticolo As MySqlDataReader
        Dim Tipologia As String = ""
        Dim TipologiaPrezzi As String = ""
        Dim ListinoDistinta As String = ""

        If g_IconaFormImposta Then Me.Icon = g_IconaForm

        Text = "BelneNix    -    Distinta Base"

        ' While LoadIniziale is set, filling the combos does not rebuild or filter the article
        ' grid. It is rebuilt once at the end.
        LoadIniziale = True

        ' The article card puts the index of the composite article in g_IndiceArticolo before
        ' opening this form. It is reset to 0, so the next caller starts blank.
        IndiceArticoloTMP = g_IndiceArticolo
        g_IndiceArticolo = 0

        g_Comando = "Select * from TabellaArticoli where Indice = " & Val(IndiceArticoloTMP) & " "
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB

        ReadArticolo = ComandoSQL.ExecuteReader
        If ReadArticolo.Read Then
            CodiceArticoloTMP = ReadArticolo("Codice").ToString
            DescrizioneArticoloTMP = ReadArticolo("Descrizione").ToString
            Tipologia = ReadArticolo("Tipologia").ToString
            TipologiaPrezzi = ReadArticolo("TipologiaPrezziDistinta").ToString
            ListinoDistinta = ReadArticolo("ListinoDaAggiornareDaDistinta").ToString
        End If
        ReadArticolo.Close()
        ComandoSQL.Dispose()

        LabelArticolo.Text = CodiceArticoloTMP & " - " & DescrizioneArticoloTMP

        ' A kit is copied into the document when it is inserted, a production article is built
        ' through the production sheet. Each shows its own notes and options.
        If Tipologia = "ArticoloCompostoKit" Then
            TipologiaArticolo.Text = "Articolo Composto KIT"
            GroupBoxInfoKIT.Visible = True
            GroupBoxOpzioniKIT.Visible = True
            GroupBoxInfoProduzione.Visible = False
        Else
            TipologiaArticolo.Text = "Articolo Composto Produzione"
            GroupBoxInfoKIT.Visible = False
            GroupBoxOpzioniKIT.Visible = False
            GroupBoxInfoProduzione.Visible = True
        End If

        CaricaComboArticoli()

        ' The search fields and the sort order are the ones written when they were last changed.
        Campo1.Text = LeggiVarString("F_DistintaBase_Campo1")
        Campo2.Text = LeggiVarString("F_DistintaBase_Campo2")
        Campo3.Text = LeggiVarString("F_DistintaBase_Campo3")
        Campo4.Text = LeggiVarString("F_DistintaBase_Campo4")

        Ordinamento.Text = LeggiVarString("F_DistintaBase_Ordinamento")
        If Ordinamento.SelectedIndex = -1 Then Ordinamento.SelectedIndex = 0

        NonFareAggiornaGrigliaArticoli = True
        ListinoVisualizzato.SelectedIndex = 0
        NonFareAggiornaGrigliaArticoli = False

        ' The price type and the list to update are stored in the article by Salva. An article
        ' that has none uses the price lists, as the production sheet does.
        TipologiaPrezziDistinta.Text = TipologiaPrezzi
        If TipologiaPrezziDistinta.SelectedIndex = -1 Then TipologiaPrezziDistinta.Text = "Da Listino"

        ListinoDaAggiornare.Text = ListinoDistinta

        AggiornaGrigliaComponenti()

        CaricaComponenti()

        LoadIniziale = False

        AggiornaGrigliaArticoli()
        CercaInGriglia()

        ' Filling the fields above is not a change made by the user.
        Modificato = False
    End Sub

    Private Sub F_DistintaBase_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' "No" restores the saved size and centres the form in the working area. "Si" maximises
        ' it. Any other value or a missing file leaves the designer size.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = (My.Computer.Screen.WorkingArea.Height \ 2) - (Me.Height \ 2)
                Me.Left = (My.Computer.Screen.WorkingArea.Width \ 2) - (Me.Width \ 2)
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' As the warehouse list, the articles to pick the components from are read again when another
    ''' screen flagged them as changed (the flag stays for F_Magazzino, which clears it).
    ''' </summary>
    Private Sub F_DistintaBase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If g_AggiornaF_MagazzinoInActivated = True Then
            AggiornaGrigliaArticoli()
            CercaInGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the caller may go on. Yes saves without asking again and returns True
    ''' only if the save completed. No returns True. Cancel leaves the default False.
    ''' </summary>
    Public Function VerificaModificato() As Boolean
        Select Case MsgBox("Salvare le modifiche apportate?", vbQuestion + vbYesNoCancel)
            Case vbYes
                NonVisualizzareMsgboxQuestion = True
                Salva_Click("", AcceptButton)
                NonVisualizzareMsgboxQuestion = False
                If RegistrazioneCompletata = True Then
                    Return True
                Else
                    Return False
                End If
            Case vbNo
                Return True
            Case vbCancel
                Exit Function
        End Select
    End Function

    Private Sub F_DistintaBase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Unsaved changes are offered for saving. Cancel, or a save that did not complete, keeps
        ' the form open.
        If Modificato Then
            If VerificaModificato() = False Then
                e.Cancel = True
                Exit Sub
            End If
            Modificato = False
        End If
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click

        EsportaArticoliFileExcel()
    End Sub

    ''' <summary>
    ''' One-shot: the first tick clears the export progress bar, then stops the timer so it won't
    ''' fire again until restarted.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As Object, e As EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub
End Class
