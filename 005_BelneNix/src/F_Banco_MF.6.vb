' Cleans text for a fiscal printer and handles the Epson settings on this form. FiltraStringa
' walks a string one character at a time and keeps only a fixed set of printable characters. The
' Epson handlers save the settings in the text boxes to an INI file through ScriviSuIni, and read
' them back through LeggiSuIni. CaricaConfigurazioniEpson then copies the loaded values into the
' Parametro_ variables. Other handlers guard the daily-closure checkbox behind a typed
' confirmation, switch the visible connection tab to match the chosen communication method, and
' show help for payment codes.
Imports System.IO
Imports System.IO.Ports
Partial Public Class F_Banco_MF
    Inherits System.Windows.Forms.Form

#Region "Formattazione Stringa per stampa su Misuratore Fiscale"
    'Viene creata per eliminare caratteri particolari e riservati che possono dare problemi alla Stampante Fiscale
    Function FiltraStringa(ByVal Des As String) As String

        ' Each input character adds exactly one character to the output, so the result is as long
        ' as the input. For example, Menu #1 "extra" becomes Menu  1 'extra': the # turns into a
        ' space and each double quote turns into an apostrophe.
        Dim Cr As String
        Dim StringaFiltrata As String = ""
        Dim LsLength, LsLoop As Integer
        LsLength = Len(Des)
        ' A zero-length input skips the loop and returns an empty result; Len of Nothing is 0, so
        ' Nothing is handled the same way.
        If Len(Des) > 0 Then
            For LsLoop = 1 To LsLength
                Cr = Mid(Des, LsLoop, 1)
                Select Case Cr
                    'Gestiti Caratteri speciali, lettere e numeri
                    Case "a" To "z"
                        StringaFiltrata = StringaFiltrata + Cr

                    Case "A" To "Z"
                        StringaFiltrata = StringaFiltrata + Cr

                    Case "0" To "9"
                        StringaFiltrata = StringaFiltrata + Cr

                    Case " ", "-", "+", "/", "*", "(", ")", "'", ".", ",", ":", _
                        "%", "=", "[", "]", "°", "@", "?", "!", "€", "$", "&", "£"
                        StringaFiltrata = StringaFiltrata + Cr
                    ' A double quote is swapped for an apostrophe rather than dropped, which keeps
                    ' quoted text readable in the output.
                    Case """"
                        StringaFiltrata = StringaFiltrata + "'"
                    ' Any other character, such as a tab, #, or a symbol missing from the lists
                    ' above, becomes a space so that character positions stay aligned.
                    Case Else
                        StringaFiltrata = StringaFiltrata + " "
                End Select
            Next LsLoop
        End If
        Return StringaFiltrata
    End Function

#End Region

#Region "Impostazioni EPSON"
    Private Sub AbilitaTastoChiusure_MouseUp(sender As Object, e As MouseEventArgs) Handles AbilitaTastoChiusure.MouseUp
        ' For this model the handler returns at once, so the box toggles with no warning, no
        ' confirmation and no log entry.
        If MetodoDiComunicazione.Text = "EPSON FP 81II RT" Then
            Exit Sub
        End If
        ' The warning and confirmation run only when the box ends up checked. Unchecking never
        ' asks for anything.
        If AbilitaTastoChiusure.Checked Then
            MsgBox("Attenzione, è consigliato eseguire la chiusura giornaliere direttamente dal misuratore fiscale in quanto questa funzionalità potrebbe non esser compatibile con il misuratore in uso o non funzionare correttamente.", MsgBoxStyle.Exclamation)
            ' UCase makes the check case-insensitive, so confermo or CONFERMO both pass. Any other
            ' answer, including closing the prompt, leaves the box unchecked.
            If UCase(InputBox("Se si desidera comunque abilitare il tasto per la chiusura giornaliera digitare ""Confermo"":", "Conferma abilitazione funzione")) = "CONFERMO" Then
                AbilitaTastoChiusure.Checked = True
                ' The log entry is written only when the user confirms and operation logging is
                ' not turned off.
                If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Abilitazione tasto chiusura giornaliera", False)
            Else
                AbilitaTastoChiusure.Checked = False
            End If
        End If
    End Sub
    Private Sub MetodoDiComunicazione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MetodoDiComunicazione.SelectedIndexChanged
        ' Both pages are removed first so that exactly one of them is in TabControl2 afterwards,
        ' whatever the previous selection was. Without this, switching back and forth would add
        ' duplicate pages.
        TabControl2.TabPages.Remove(TabPage1)
        TabControl2.TabPages.Remove(TabPage2)
        ' The match is a substring check on the displayed text. Any method whose name contains Xon
        ' / Xoff gets TabPage1, and every other method gets TabPage2.
        If MetodoDiComunicazione.Text.Contains("Xon / Xoff") Then
            TabControl2.TabPages.Add(TabPage1)
            TabControl2.SelectedTab = TabPage1
        Else
            TabControl2.TabPages.Add(TabPage2)
            TabControl2.SelectedTab = TabPage2
        End If
    End Sub

    Private Sub Salva_Click(sender As Object, e As EventArgs) Handles Salva.Click
        ' The general settings are saved first, then the Epson file, and the confirmation form
        ' appears only after both calls return.
        SalvaConfigurazioni()
        SalvaConfigurazioniEpson()
        F_MsgBox.Show()
    End Sub
    Public Sub SalvaConfigurazioniEpson()
        ' The file is deleted before writing, so after a save it holds only the ParametriEpson
        ' keys written below, in this order. Any other keys it had before are lost.
        If File.Exists(g_PathFileConfigurazioneRegistratoreDiCassa) Then File.Delete(g_PathFileConfigurazioneRegistratoreDiCassa)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IP", IPEpson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "Porta", PortaEpson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "Operatore", OperatoreEpson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "Seriale", SerialeEpson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto1", IvaReparto1Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto2", IvaReparto2Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto3", IvaReparto3Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto4", IvaReparto4Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto5", IvaReparto5Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento1", TipoPagamento1Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento1", DescrizionePagamento1Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento2", TipoPagamento2Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento2", DescrizionePagamento2Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento3", TipoPagamento3Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento3", DescrizionePagamento3Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento4", TipoPagamento4Epson.Text, False)
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento4", DescrizionePagamento4Epson.Text, False)
        ' The receipt footer message is stored as typed, without being passed through
        ' FiltraStringa.
        ScriviSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "MessaggioFineScontrino", MessaggioFineScontrinoEpson.Text, False)
    End Sub
    Sub CaricaConfigurazioniEpson()
        ' If the file does not exist, the method returns before changing anything. The text boxes
        ' and the Parametro_ variables then keep whatever values they already had.
        If Not File.Exists(g_PathFileConfigurazioneRegistratoreDiCassa) Then Exit Sub
        ' Each key is read with an empty default, so a key missing from an existing file clears
        ' its text box instead of keeping the old value.
        IPEpson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IP", "", False)
        PortaEpson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "Porta", "", False)
        OperatoreEpson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "Operatore", "", False)
        SerialeEpson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "Seriale", "", False)
        IvaReparto1Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto1", "", False)
        IvaReparto2Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto2", "", False)
        IvaReparto3Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto3", "", False)
        IvaReparto4Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto4", "", False)
        IvaReparto5Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto5", "", False)
        TipoPagamento1Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento1", "", False)
        DescrizionePagamento1Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento1", "", False)
        TipoPagamento2Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento2", "", False)
        DescrizionePagamento2Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento2", "", False)
        TipoPagamento3Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento3", "", False)
        DescrizionePagamento3Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento3", "", False)
        TipoPagamento4Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento4", "", False)
        DescrizionePagamento4Epson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento4", "", False)
        MessaggioFineScontrinoEpson.Text = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "MessaggioFineScontrino", "", False)
        ' The Parametro_ variables are set from the text boxes after they are filled, so they
        ' match what was just read from the file and not any later edits made on the form.
        Parametro_IPEpson = IPEpson.Text
        Parametro_PortaEpson = PortaEpson.Text
        Parametro_OperatoreEpson = OperatoreEpson.Text
        Parametro_SerialeEpson = SerialeEpson.Text
        Parametro_IvaReparto1Epson = IvaReparto1Epson.Text
        Parametro_IvaReparto2Epson = IvaReparto2Epson.Text
        Parametro_IvaReparto3Epson = IvaReparto3Epson.Text
        Parametro_IvaReparto4Epson = IvaReparto4Epson.Text
        Parametro_IvaReparto5Epson = IvaReparto5Epson.Text
        Parametro_TipoPagamento1Epson = TipoPagamento1Epson.Text
        Parametro_DescrizionePagamento1Epson = DescrizionePagamento1Epson.Text
        Parametro_TipoPagamento2Epson = TipoPagamento2Epson.Text
        Parametro_DescrizionePagamento2Epson = DescrizionePagamento2Epson.Text
        Parametro_TipoPagamento3Epson = TipoPagamento3Epson.Text
        Parametro_DescrizionePagamento3Epson = DescrizionePagamento3Epson.Text
        Parametro_TipoPagamento3Epson = TipoPagamento4Epson.Text
        Parametro_DescrizionePagamento4Epson = DescrizionePagamento4Epson.Text
        Parametro_MessaggioFineScontrinoEpson = MessaggioFineScontrinoEpson.Text
    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Gives the usual meaning of the payment-type codes entered in the TipoPagamento fields.
        ' The actual mapping depends on how the register is configured.
        MsgBox("In base alla configurazione della cassa, solitamente:" & vbNewLine _
             & "0 - Contanti" & vbNewLine _
             & "1 - Assegno" & vbNewLine _
             & "2 - Carte Elettronica" & vbNewLine _
             & "5 - Non Riscosso", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Shows the same payment-code help as PictureBox1, so that each icon next to a payment field
    ''' gives the same guidance.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        MsgBox("In base alla configurazione della cassa, solitamente:" & vbNewLine _
             & "0 - Contanti" & vbNewLine _
             & "1 - Assegno" & vbNewLine _
             & "2 - Carte Elettronica" & vbNewLine _
             & "5 - Non Riscosso", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Shows the same payment-code help text as the other picture boxes.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        MsgBox("In base alla configurazione della cassa, solitamente:" & vbNewLine _
             & "0 - Contanti" & vbNewLine _
             & "1 - Assegno" & vbNewLine _
             & "2 - Carte Elettronica" & vbNewLine _
             & "5 - Non Riscosso", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Shows the same payment-code help text. If the codes change, all four copies of this message
    ''' must be updated together.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        MsgBox("In base alla configurazione della cassa, solitamente:" & vbNewLine _
             & "0 - Contanti" & vbNewLine _
             & "1 - Assegno" & vbNewLine _
             & "2 - Carte Elettronica" & vbNewLine _
             & "5 - Non Riscosso", MsgBoxStyle.Information)
    End Sub

    Private Sub AbilitaTastoChiusure_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaTastoChiusure.CheckedChanged

    End Sub
#End Region

End Class
