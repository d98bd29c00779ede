' Event handlers for a form that filters and edits a grid of entries by date range, ordering and
' type, and each filter handler ends by calling AggiornaGriglia to reload the grid. Month and year
' selectors build the Dal/Al range as dd/MM/yyyy strings, and a button fills in the current month.
' Reset buttons clear the entry fields, the account fields or the date range. A start date is
' chosen through F_Calendario, which shares the global g_DataSelezionata with this form. A
' confirmation dialog guards the checkbox that disables automatic creation of movements.
Partial Public Class F_PrimaNota
    Inherits System.Windows.Forms.Form

    Private Sub Mese_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mese.SelectedIndexChanged


        ' A month cannot be resolved without a year, so with no year the range is left alone and
        ' the grid is not reloaded.
        If Anno.Text = "" Then Exit Sub
        ' Matching uses the exact Italian month names. Any other text leaves Dal and Al unchanged,
        ' but the grid is still reloaded.
        Select Case Mese.Text
            Case "Gennaio"
                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/01/" & Anno.Text
            Case "Febbraio"
                Dal.Text = "01/02/" & Anno.Text
                ' February's last day comes from GiorniMese, so it depends on the year instead of
                ' being fixed like the other months.
                Al.Text = GiorniMese(2, Anno.Text) & "/02/" & Anno.Text
            Case "Marzo"
                Dal.Text = "01/03/" & Anno.Text
                Al.Text = "31/03/" & Anno.Text
            Case "Aprile"
                Dal.Text = "01/04/" & Anno.Text
                Al.Text = "30/04/" & Anno.Text
            Case "Maggio"
                Dal.Text = "01/05/" & Anno.Text
                Al.Text = "31/05/" & Anno.Text
            Case "Giugno"
                Dal.Text = "01/06/" & Anno.Text
                Al.Text = "30/06/" & Anno.Text
            Case "Luglio"
                Dal.Text = "01/07/" & Anno.Text
                Al.Text = "31/07/" & Anno.Text
            Case "Agosto"
                Dal.Text = "01/08/" & Anno.Text
                Al.Text = "31/08/" & Anno.Text
            Case "Settembre"
                Dal.Text = "01/09/" & Anno.Text
                Al.Text = "30/09/" & Anno.Text
            Case "Ottobre"
                Dal.Text = "01/10/" & Anno.Text
                Al.Text = "31/10/" & Anno.Text
            Case "Novembre"
                Dal.Text = "01/11/" & Anno.Text
                Al.Text = "30/11/" & Anno.Text
            Case "Dicembre"
                Dal.Text = "01/12/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text
            ' An empty month selects the whole year. For example, year 2023 gives 01/01/2023 to
            ' 31/12/2023.
            Case ""
                If Anno.Text <> "" Then
                    Dal.Text = "01/01/" & Anno.Text
                    Al.Text = "31/12/" & Anno.Text
                Else
                    Dal.Text = ""
                    Al.Text = ""
                End If
        End Select

        AggiornaGriglia()


    End Sub
    Private Sub MeseCorrente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeseCorrente.Click

        ' The month is not zero-padded, so in March Dal becomes "01/3/" followed by the year.
        Dal.Text = "01/" & Now.Month & "/" & Now.Year
        Al.Text = GiorniMese(Now.Month, Now.Year) & "/" & Now.Month & "/" & Now.Year
        Mese.Text = ConvertiMeseInStringa(Now.Month)
        Anno.Text = Now.Year
        AggiornaGriglia()

    End Sub


    Private Sub ResetCampi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCampi.Click
        PulisciCampi()
        Data.Focus()
    End Sub

    Private Sub ResetCampiConto_Click(sender As Object, e As EventArgs) Handles ResetCampiConto.Click
        PulisciCampiConti()
        NomeConto.Focus()
    End Sub

    Private Sub ResetDalAl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDalAl.Click
        ' The flag is raised while the four fields are changed and lowered again before the single
        ' explicit reload. With Dal empty and Al set to today, the range ends at today.
        NonEseguireAggiorna = True
        Dal.Text = ""
        Al.Text = Now.Date
        Mese.Text = ""
        Anno.Text = ""
        NonEseguireAggiorna = False
        AggiornaGriglia()

    End Sub

    Private Sub DisabilitaCreazioneAutomaticaMovimenti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DisabilitaCreazioneAutomaticaMovimenti.MouseUp
        Dim Risposta As Boolean


        ' MouseUp runs after the click has already toggled Checked, so Checked holds the state the
        ' user asked for. Answering No, which is the default button, puts the box back to its
        ' previous state.
        If DisabilitaCreazioneAutomaticaMovimenti.Checked Then
            Risposta = (MsgBox("""DISABILITARE"" la creazione automatica dei movimenti in prima nota?", vbYesNo + vbQuestion + vbDefaultButton2) = vbYes)
            If Risposta Then
                DisabilitaCreazioneAutomaticaMovimenti.Checked = True
            Else
                DisabilitaCreazioneAutomaticaMovimenti.Checked = False
            End If
        Else
            Risposta = (MsgBox("""ABILITARE"" la creazione automatica dei movimenti in prima nota?", vbYesNo + vbQuestion + vbDefaultButton2) = vbYes)
            If Risposta Then
                DisabilitaCreazioneAutomaticaMovimenti.Checked = False
            Else
                DisabilitaCreazioneAutomaticaMovimenti.Checked = True
            End If
        End If

        ' This is set on every click, even when the user declines and the box ends up unchanged.
        ModificatoStatoCheckDisabilitaCreazioneAutomaticaMovimenti = True

    End Sub

    Private Sub DataInizioPrimaNota_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataInizioPrimaNota.DoubleClick

        ' Errors from the dialog or the assignments are ignored. The current text goes into
        ' F_Calendario through g_DataSelezionata, and an empty value on return means no date was
        ' picked.
        On Error Resume Next
        g_DataSelezionata = DataInizioPrimaNota.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            DataInizioPrimaNota.Text = g_DataSelezionata
            g_DataInizioPrimaNota = DataInizioPrimaNota.Text
        End If
        On Error GoTo 0

    End Sub

    Private Sub DataInizioPrimaNota_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataInizioPrimaNota.LostFocus

        ' The text is normalised first. An invalid date is replaced by the last accepted value in
        ' g_DataInizioPrimaNota, and a valid one becomes the new accepted value.
        DataInizioPrimaNota.Text = ConvertiInData(DataInizioPrimaNota.Text)
        If Not IsDateCris(DataInizioPrimaNota.Text) Then
            DataInizioPrimaNota.Text = g_DataInizioPrimaNota
        Else
            g_DataInizioPrimaNota = DateValue(DataInizioPrimaNota.Text)
        End If

    End Sub


    Private Sub Ordinamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ordinamento.SelectedIndexChanged
        AggiornaGriglia()
    End Sub


    Public Sub ImpostaImmagini()
        Dim Riga As Integer


        On Error Resume Next

        For Riga = 0 To Griglia.RowCount - 1
            ' A positive numeric value in column 1 or 2 marks the row as automatically created.
            ' Any other row gets the manual image, and rows that raise errors are skipped.
            If Val(Griglia.Rows(Riga).Cells(1).FormattedValue) > 0 Or Val(Griglia.Rows(Riga).Cells(2).FormattedValue) > 0 Then
                Griglia.Rows(Riga).Cells(3).Value = ImmagineAutomatico.Image
            Else
                Griglia.Rows(Riga).Cells(3).Value = ImmagineManuale.Image
            End If
        Next
        On Error GoTo 0

    End Sub


    Private Sub Tipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tipo.SelectedIndexChanged
        AggiornaGriglia()
    End Sub

    Private Sub Indice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indice.TextChanged

        ' A positive index means an existing record is loaded, so the button edits that record
        ' instead of inserting a new one.
        If Val(Indice.Text) > 0 Then
            Inserisci.Text = "Modifica"
        Else
            Inserisci.Text = "Inserisci"
        End If

    End Sub

    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click
        EsportaExcel()
    End Sub

End Class
