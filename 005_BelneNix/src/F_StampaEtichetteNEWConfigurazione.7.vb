' Handles the events of a form for configuring and printing labels, whose configurations are
' stored as rows of TabellaVariabiliNEW reached through ConnessioneDB. Several combo boxes hold
' parallel item lists, so the index selected in one picks the matching value in the others.
' Choosing a label loads its data or clears the fields, and choosing a paper format refreshes the
' print area and the preview. Deleting a configuration or restoring the defaults changes the table
' first, then reloads the label names.
Partial Public Class F_StampaEtichetteNEWConfigurazione
    Inherits System.Windows.Forms.Form


#Region "Impostazioni salvate e Generali" '-----------------------------------------------------------------

#End Region

#Region "Eventi Sui Controlli" '--------------------------------------------------------------------------


    Private Sub NomeEtichetta_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NomeEtichetta.SelectedIndexChanged

        On Error Resume Next

        ' When this flag is True the handler does nothing, so code that refills the list can set
        ' it to avoid loading a label mid-fill.
        If NonFareSelectChangeNomeEtichetta = True Then

            Exit Sub

        End If

        ' Indice holds the key at the same position as each label name; if SelectedIndex is -1, On
        ' Error Resume Next skips this line and the old key stays.
        Indice.Text = Indice.Items(NomeEtichetta.SelectedIndex)

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        If Indice.Text <> "" Then

            CaricaDatiEtichetta()

        Else

            PulisciCampi()

        End If

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub



    Private Sub Cancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancella.Click

        Dim Cmd_Canc As New MySql.Data.MySqlClient.MySqlCommand

        If MsgBox("Attenzione, cancellare la configurazione dell'etichetta?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Removes every stored variable row for the current key, not just one field.
        g_Comando = "DELETE FROM TabellaVariabiliNEW WHERE IndiceTEXT = @IndiceTEXT "
        Cmd_Canc.CommandText = g_Comando
        Cmd_Canc.Parameters.AddWithValue("@IndiceTEXT", Indice.Text)
        Cmd_Canc.Connection = ConnessioneDB
        Cmd_Canc.ExecuteNonQuery()
        Cmd_Canc.Dispose()

        PulisciCampi()
        CaricaNomiEtichette()
        F_MsgBox.Show()

    End Sub



    Public Sub Stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stampa.Click

        If Stampante.Text = "" Then
            MsgBox("Selezionare la stampante!", MsgBoxStyle.Critical)
            Stampante.DroppedDown = True
            Exit Sub
        End If

        ' Val gives 0 for empty or non-numeric text, so nothing prints then.
        If Val(NumeroEtichetteDaStampare.Text) = 0 Then
            Exit Sub
        End If


        Dim CartaDiStampa As New System.Drawing.Printing.PaperSize

        'Posiziono il formato carta
        CartaDiStampa.PaperName = FormatoCarta.Text
        PrintDocument1.PrinterSettings.PrinterName = Stampante.Text
        PrintDocument1.DefaultPageSettings.Landscape = Orizzontale.Checked

        ' One Print call per requested copy; with "2.5" the loop runs for 1 and 2, so two copies
        ' print.
        For Perc As Double = 1.0# To Val(NumeroEtichetteDaStampare.Text)

            PrintDocument1.Print()

        Next

    End Sub



    Private Sub FormatoCarta_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormatoCarta.SelectedIndexChanged

        On Error Resume Next

        ' The three lists are parallel to FormatoCarta, so one index picks code, width and height.
        CodiceFormatoCarta.Text = CodiceFormatoCarta.Items(FormatoCarta.SelectedIndex)
        AreaDiStampaWidth.Text = AreaDiStampaWidth.Items(FormatoCarta.SelectedIndex)
        AreaDiStampaHeight.Text = AreaDiStampaHeight.Items(FormatoCarta.SelectedIndex)

        ' Parameters are updated before the graphics and preview that read them.
        AggiornaParametriTipoCarta()
        AggiornaGraficaAnteprima()

        AggiornaAnteprima()

        On Error GoTo 0

    End Sub



    Private Sub ReimpostaConfirurazioniDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReimpostaConfirurazioniDefault.Click

        Dim Cmd_Canc As New MySql.Data.MySqlClient.MySqlCommand

        If MsgBox("Attenzione, reimpostando le configurazioni etichette di default verranno eliminate eventuali configurazioni create o modificate, continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Exit Sub
        End If

        PulisciCampi()

        ' Every row whose name contains this form's prefix goes, including user-made
        ' configurations, before the defaults are rebuilt.
        g_Comando = "DELETE FROM TabellaVariabiliNEW WHERE NomeVariabile like '%F_StampaEtichetteNEW_%' "
        Cmd_Canc.CommandText = g_Comando
        Cmd_Canc.Connection = ConnessioneDB
        Cmd_Canc.ExecuteNonQuery()
        Cmd_Canc.Dispose()

        CreaConfigurazioniEtichetteDefault()

        CaricaNomiEtichette()
        F_MsgBox.Show()

    End Sub

#End Region

End Class
