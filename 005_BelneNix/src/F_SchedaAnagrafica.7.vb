' Runs keyboard navigation, validation and lookups for a registry-record form, including
' tax-number and fiscal-code checks, a grid search, web and mail launching, fiscal-code
' calculation and town, postcode and province lookups. In most text boxes, Enter moves focus to
' the next field in a fixed chain, and most typing handlers set Modificato. While Indice is 0, a
' valid-looking tax number or fiscal code can load a matching existing record. Town, postcode and
' province lookups each open and close the shared ConnessioneDBCOMUNI against the Comuni table.
' Their results appear in CapTrovato, ComuneTrovato, ProvinciaTrovata or the ComuniTrovati list.
' Enter, double-click or Escape then copy those results into the address fields or hide them
' through ChiudiCampiRiceraComuni.
Imports System.Data.OleDb

Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form


    Private Sub SitoWeb2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SitoWeb2.KeyPress
        ' Keys.Enter has the value 13, so comparing it with the character code detects the Enter
        ' key. Focus jumps to the first delivery-address field.
        If Asc(e.KeyChar) = Keys.Enter Then
            RagioneSocialeDestinazione.Focus()
        End If
        ' Marking Enter as handled stops the text box from processing the carriage return itself.
        ' Every Enter-navigation handler below ends the same way.
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    Private Sub Ricerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ricerca.Click
        ' The search globals are reset first, so a nonzero g_IndiceRicercato after the dialog can
        ' only come from this search.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""
        ' Disposing the default instance makes the following ShowDialog build a fresh form, which
        ' reads the search globals set below instead of keeping an old state.
        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
        ' The starting search text is the first non-empty value among company name, surname and
        ' first name, checked in that order. If all three are empty, it stays "".
        If RagioneSociale.Text <> "" Then
            g_StringaDaCercareInGriglia_FormCercaInGriglia = RagioneSociale.Text
        ElseIf Cognome.Text <> "" Then
            g_StringaDaCercareInGriglia_FormCercaInGriglia = Cognome.Text
        ElseIf Nome.Text <> "" Then
            g_StringaDaCercareInGriglia_FormCercaInGriglia = Nome.Text
        End If
        F_CercaInGriglia.ShowDialog()
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
        ' A nonzero index after the dialog closes is treated as the chosen record. The fields are
        ' cleared before Indice is set and the record is reloaded by that key.
        If g_IndiceRicercato <> 0 Then
            PulisciCampi()
            Indice.Text = g_IndiceRicercato
            CaricaDatiAnagrafica("Indice")
        End If
    End Sub

    Private Sub PartitaIva_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.GotFocus
        PartitaIva.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Any edit sets the form's Modificato flag. The other TextChanged handlers in this file do the
    ''' same.
    ''' </summary>
    Private Sub PartitaIva_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.TextChanged
        Modificato = True
    End Sub
    Private Sub PartitaIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.LostFocus
        ' Only lengths 11 and 13 are validated, and any other length leaves the back colour as it
        ' was. An 11-character value goes to ControllaPIVA unchanged.
        If Len(PartitaIva.Text) = 11 Then
            If ControllaPIVA(PartitaIva.Text) = False Then
                PartitaIva.BackColor = ColorePIvaErrata.BackColor
            Else
                PartitaIva.BackColor = Color.White
            End If
        Else
            If Len(PartitaIva.Text) = 13 Then
                ' For 13 characters, the first two are upper-cased and only the last 11 are
                ' validated. For example, "it12345678901" becomes "IT12345678901", and
                ' "12345678901" is checked. Mid with a length past the end simply returns the rest
                ' of the string.
                PartitaIva.Text = UCase(Mid(PartitaIva.Text, 1, 2)) & Mid(PartitaIva.Text, 3, Len(PartitaIva.Text))
                If ControllaPIVA(Mid(PartitaIva.Text, 3, Len(PartitaIva.Text))) = False Then
                    PartitaIva.BackColor = ColorePIvaErrata.BackColor
                Else
                    PartitaIva.BackColor = Color.White
                End If
            End If
        End If
        ' The duplicate check runs only for a record not yet saved (Indice evaluates to 0). When a
        ' record matches and the user agrees, that record is loaded by its tax number.
        If Val(Indice.Text) = 0 And PartitaIva.Text <> "" Then
            If CercaAnagraficaDa("PartitaIva") = True Then
                If MsgBox("La partita iva corrisponde ad un'anagrafica esistente, caricarla?", vbQuestion + vbYesNo) = vbYes Then
                    CaricaDatiAnagrafica("PartitaIva")
                End If
            End If
        End If
    End Sub
    Private Sub CodiceFiscale_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceFiscale.KeyUp
        ' The box turns red only when there are exactly 16 characters and ControllaCF rejects
        ' them. Shorter or longer text stays white, so no error shows while the user is still
        ' typing.
        If Len(CodiceFiscale.Text) = 16 Then
            If ControllaCF(CodiceFiscale.Text) = False Then
                CodiceFiscale.BackColor = Color.Red
            Else
                CodiceFiscale.BackColor = Color.White
            End If
        Else
            CodiceFiscale.BackColor = Color.White
        End If
    End Sub
    Private Sub CodiceFiscale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceFiscale.GotFocus
        If Len(CodiceFiscale.Text) = 16 Then
            If ControllaCF(CodiceFiscale.Text) = False Then
                CodiceFiscale.BackColor = Color.Red
            Else
                CodiceFiscale.BackColor = Color.White
            End If
        Else
            CodiceFiscale.BackColor = Color.White
        End If
    End Sub
    Private Sub CodiceFiscale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceFiscale.LostFocus
        ' The red warning is dropped on leaving the box, and the colour is re-evaluated when focus
        ' returns. Like the tax number, a new record is then checked for an existing match on the
        ' fiscal code.
        CodiceFiscale.BackColor = Color.White
        If Val(Indice.Text) = 0 And CodiceFiscale.Text <> "" Then
            If CercaAnagraficaDa("CodiceFiscale") = True Then
                If MsgBox("Il codice fiscale corrisponde ad un'anagrafica esistente, caricarla?", vbQuestion + vbYesNo) = vbYes Then
                    CaricaDatiAnagrafica("CodiceFiscale")
                End If
            End If
        End If
    End Sub
    Private Sub CodiceFiscale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceFiscale.TextChanged
        Modificato = True
    End Sub
    Private Sub Altro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Altro.TextChanged
        Modificato = True
    End Sub
    Private Sub Altro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Altro.KeyPress
        ' Enter moves from Altro to NumeroIscrizioneAlbo, then to NumeroRea, and on to
        ' DataNascita.
        If Asc(e.KeyChar) = Keys.Enter Then
            NumeroIscrizioneAlbo.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    Private Sub NumeroIscrizioneAlbo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroIscrizioneAlbo.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            NumeroRea.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub
    Private Sub NumeroIscrizioneAlbo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroIscrizioneAlbo.TextChanged
        Modificato = True
    End Sub

    Private Sub NumeroRea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroRea.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            DataNascita.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub
    Private Sub NumeroRea_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumeroRea.TextChanged
        Modificato = True
    End Sub

    Private Sub VisitaWeb1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitaWeb1.Click
        If SitoWeb1.Text = "" Then
            Exit Sub
        End If
        Try
            ' A non-empty result from ChromeInstallato is used as the program to start, with the
            ' site text as its argument. Otherwise the shell opens the site text with its default
            ' handler. Any launch failure is shown in a critical message box.
            If ChromeInstallato() <> "" Then
                System.Diagnostics.Process.Start(ChromeInstallato(), SitoWeb1.Text)
            Else
                System.Diagnostics.Process.Start(SitoWeb1.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Errore")
            Exit Sub
        End Try
    End Sub

    Private Sub VisitaWeb2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitaWeb2.Click
        If SitoWeb2.Text = "" Then
            Exit Sub
        End If
        Try
            If ChromeInstallato() <> "" Then
                System.Diagnostics.Process.Start(ChromeInstallato(), SitoWeb2.Text)
            Else
                System.Diagnostics.Process.Start(SitoWeb2.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Errore")
            Exit Sub
        End Try
    End Sub

    Private Sub InviaEmail1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InviaEmail1.Click
        Dim CodaEm As String
        ' With On Error Resume Next, a failure to start the mail handler is ignored without any
        ' message.
        On Error Resume Next
        If Email1.Text = "" Then
            Exit Sub
        End If
        ' Every space is removed after trimming, including the one written after "mailto:" and any
        ' typed inside the address.
        CodaEm = Replace("mailto: " & Trim(Email1.Text), " ", "")
        System.Diagnostics.Process.Start(CodaEm)
        On Error GoTo 0
    End Sub
    Private Sub InviaEmail2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InviaEmail2.Click
        Dim CodaEm As String
        On Error Resume Next
        If Email2.Text = "" Then
            Exit Sub
        End If
        CodaEm = Replace("mailto: " & Trim(Email2.Text), " ", "")
        System.Diagnostics.Process.Start(CodaEm)
        On Error GoTo 0
    End Sub

    Private Sub CalcolaCF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcolaCF.Click
        Dim d As CodiceFiscale, cf As String, sesso As String, CodCata As String
        ' The checks run in this order: sex, surname, name, birthplace, then a valid birth date.
        ' The first one that fails shows its message, focuses the field where there is one, and
        ' stops.
        If Maschio.Checked = False And Femmina.Checked = False Then
            MsgBox("Attenzione il sesso deve essere valorizzato!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Cognome.Text = "" Then
            MsgBox("Attenzione il campo cognome deve essere valorizzato!", MsgBoxStyle.Information)
            Cognome.Focus()
            Exit Sub
        End If
        If Nome.Text = "" Then
            MsgBox("Attenzione il campo nome deve essere valorizzato!", MsgBoxStyle.Information)
            Nome.Focus()
            Exit Sub
        End If
        If LuogoNascita.Text = "" Then
            MsgBox("Attenzione il campo luogo di nascita deve essere valorizzato!", MsgBoxStyle.Information)
            LuogoNascita.Focus()
            Exit Sub
        End If
        If IsDateCris(DataNascita.Text) = False Then
            MsgBox("Attenzione il campo data di nascita deve essere valorizzato correttamente!", MsgBoxStyle.Information)
            DataNascita.Focus()
            Exit Sub
        End If
        If Maschio.Checked = True Then
            sesso = "M"
        ElseIf Femmina.Checked = True Then
            sesso = "F"
        Else
            sesso = "non indicato"
        End If
        ' The birthplace must match a Comuni row exactly to give a cadastral code. An empty result
        ' stops the calculation before the CodiceFiscale object is built.
        CodCata = TrovaCodiceCatastale(LuogoNascita.Text)
        If CodCata = "" Then
            MsgBox("Attenzione comune di nascita non trovato!", MsgBoxStyle.Information)
            LuogoNascita.Focus()
            Exit Sub
        End If
        d = New CodiceFiscale(Cognome.Text, Nome.Text, DateValue(DataNascita.Text), CodCata, sesso)
        cf = d.calcolaCF(Cognome.Text, Nome.Text, DateValue(DataNascita.Text), sesso, CodCata)
        'controllo del codice fiscale calcolato
        CodiceFiscale.Text = cf
        ' The calculated code goes through the same validator used for typed input, so a rejected
        ' result is shown in red.
        If ControllaCF(CodiceFiscale.Text) = False Then
            CodiceFiscale.BackColor = Color.Red
        Else
            CodiceFiscale.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Returns the CodiceCatastale of the first Comuni row whose Comune equals the argument, or ""
    ''' if no row matches.
    ''' </summary>
    Function TrovaCodiceCatastale(ByVal ComuneTMP As String) As String
        Dim Comando As OleDbCommand = New OleDbCommand, Lettore As OleDbDataReader
        TrovaCodiceCatastale = ""
        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()
        g_Comando = "select CodiceCatastale from Comuni where Comune = ? "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        ' OleDb binds parameters by position to the "?" placeholders, so the name given here is
        ' not used for matching.
        Comando.Parameters.AddWithValue("@Comune", ComuneTMP)
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            Lettore.Read()
            TrovaCodiceCatastale = Lettore("CodiceCatastale")
        End If
        Lettore.Close()
        ConnessioneDBCOMUNI.Close()
    End Function

    Private Sub CodiceDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceDestinazione.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            RagioneSocialeDestinazione.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub
    Private Sub RagioneSocialeDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RagioneSocialeDestinazione.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            IndirizzoDestinazione.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub
    Private Sub IndirizzoDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IndirizzoDestinazione.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            CapDestinazione.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub
    Private Sub CapDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CapDestinazione.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ComuneDestinazione.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub
    Private Sub ComuneDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComuneDestinazione.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ProvinciaDestinazione.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub
    Private Sub ProvinciaDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ProvinciaDestinazione.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            StatoDestinazione.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub
    Private Sub StatoDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles StatoDestinazione.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            TelefonoDestinazione.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    Private Sub TelefonoDestinazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TelefonoDestinazione.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ' Enter on the last delivery field calls the insert handler directly, as if its button
            ' had been clicked.
            InserisciDestinazione_Click("", AcceptButton)
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Searches for towns by the typed postcode. It counts the matches first, so it can choose
    ''' between hiding the results, showing one result, or filling the ComuniTrovati list.
    ''' </summary>
    Public Sub TrovaComuniDaCap()
        Dim ConteggioComuni As Integer, Comando As OleDbCommand = New OleDbCommand, Lettore As OleDbDataReader
        ComuniTrovati.Items.Clear()
        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()
        g_Comando = "Select count(*) FROM Comuni where Cap = ? "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        Comando.Parameters.AddWithValue("@Cap", Cap.Text)
        ' The same command is reused for the select below, and its postcode parameter stays bound,
        ' so both queries filter on the same value.
        ConteggioComuni = Comando.ExecuteScalar
        g_Comando = "Select * FROM Comuni where Cap = ? order by comune "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        Lettore = Comando.ExecuteReader
        ' Zero matches hide and clear the result widgets. One match fills ComuneTrovato,
        ' CapTrovato and ProvinciaTrovata. Several matches list the towns instead.
        If ConteggioComuni = 0 Then
            ChiudiCampiRiceraComuni()
        Else
            If ConteggioComuni > 1 Then
                ' With several matches, CapTrovato and ProvinciaTrovata are overwritten on each
                ' row. They end up holding the values of the alphabetically last town.
                Do While Lettore.Read = True
                    ComuniTrovati.Items.Add(Lettore.Item("Comune"))
                    CapTrovato.Text = Lettore.Item("Cap")
                    ProvinciaTrovata.Text = Lettore.Item("Provincia")
                    ComuneTrovato.Visible = False
                    ProvinciaTrovata.Visible = True
                    CapTrovato.Visible = True
                    ComuniTrovati.Visible = True
                    ComuniTrovati.Focus()
                Loop
            Else
                Lettore.Read()
                CapTrovato.Text = Lettore.Item("Cap")
                ComuneTrovato.Text = Lettore.Item("Comune")
                ProvinciaTrovata.Text = Lettore.Item("Provincia")
                ComuneTrovato.Visible = True
                ProvinciaTrovata.Visible = True
                CapTrovato.Visible = True
                ComuniTrovati.Visible = False
            End If
        End If
        Lettore.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub

    ''' <summary>
    ''' Works like TrovaComuniDaCap but filters on Provincia. The list branch does not fill
    ''' CapTrovato, so the selection handlers fall back to TrovaCapDaComune when Cap ends up empty.
    ''' </summary>
    Public Sub TrovaComuniDaProvincia()
        Dim ConteggioComuni As Integer, Comando As OleDbCommand = New OleDbCommand, Lettore As OleDbDataReader
        ComuniTrovati.Items.Clear()
        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()
        g_Comando = "Select count(*) FROM Comuni where Provincia = ? "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        Comando.Parameters.AddWithValue("@Provincia", Provincia.Text)
        ConteggioComuni = Comando.ExecuteScalar
        g_Comando = "Select * FROM Comuni where Provincia = ? order by Comune "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        Lettore = Comando.ExecuteReader
        If ConteggioComuni = 0 Then
            ChiudiCampiRiceraComuni()
        Else
            If ConteggioComuni > 1 Then
                Do While Lettore.Read = True
                    ComuniTrovati.Items.Add(Lettore.Item("Comune"))
                    ProvinciaTrovata.Text = Lettore.Item("Provincia")
                    ComuneTrovato.Visible = False
                    ProvinciaTrovata.Visible = True
                    ComuniTrovati.Visible = True
                    ComuniTrovati.Focus()
                Loop
            Else
                Lettore.Read()
                ComuneTrovato.Text = Lettore.Item("Comune")
                ProvinciaTrovata.Text = Lettore.Item("Provincia")
                ComuneTrovato.Visible = True
                ProvinciaTrovata.Visible = True
                CapTrovato.Visible = True
                ComuniTrovati.Visible = False
            End If
        End If
        Lettore.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub

    ''' <summary>
    ''' Writes the postcode of the first row matching the town straight into Cap. If nothing
    ''' matches, Cap is left unchanged.
    ''' </summary>
    Public Sub TrovaCapDaComune()
        Dim Comando As OleDbCommand = New OleDbCommand, Lettore As OleDbDataReader
        ComuniTrovati.Items.Clear()
        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()
        g_Comando = "Select Cap FROM Comuni where Comune = ? "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        Comando.Parameters.AddWithValue("@Comune", Comune.Text)
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            Lettore.Read()
            Cap.Text = Lettore.Item("Cap")
        End If
        Lettore.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub

    Private Sub Cap_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Cap.KeyUp
        ' The postcode lookup runs on every key release, but only while no town has been entered.
        If Comune.Text = "" Then
            TrovaComuniDaCap()
        End If
    End Sub
    Private Sub Cap_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Cap.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ' Enter accepts the result only when a single town is showing; otherwise focus moves
            ' to the town box. Case follows the address: if Indirizzo equals its upper-case form
            ' (an empty address counts), the copied values are upper-cased. For example, "VIA ROMA
            ' 1" gives upper-case fields, while "Via Roma 1" keeps them as stored.
            If ComuneTrovato.Visible = True Then
                If Indirizzo.Text = UCase(Indirizzo.Text) Then
                    Cap.Text = UCase(CapTrovato.Text)
                    Comune.Text = UCase(ComuneTrovato.Text)
                    Provincia.Text = UCase(ProvinciaTrovata.Text)
                Else
                    Cap.Text = CapTrovato.Text
                    Comune.Text = ComuneTrovato.Text
                    Provincia.Text = ProvinciaTrovata.Text
                End If
                ChiudiCampiRiceraComuni()
                Stato.Focus()
            Else
                Comune.Focus()
            End If
        End If
        If Asc(e.KeyChar) = Keys.Escape Then
            ChiudiCampiRiceraComuni()
            Comune.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub
    Private Sub Cap_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cap.LostFocus
        ' Leaving the postcode box hides the result widgets whenever CapTrovato is visible.
        If CapTrovato.Visible = True Then
            ChiudiCampiRiceraComuni()
        End If
    End Sub
    ''' <summary>
    ''' Hides and clears the four result widgets. The list's items are not removed here, and each
    ''' lookup clears them when it starts.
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

    Private Sub ComuniTrovati_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComuniTrovati.DoubleClick
        ' Double-click copies the selected town with the CapTrovato and ProvinciaTrovata values as
        ' stored, without applying the address-case rule. If no postcode results from this, it is
        ' looked up by town name.
        If ComuniTrovati.SelectedItems.Count > 0 Then
            Cap.Text = CapTrovato.Text
            Comune.Text = ComuniTrovati.SelectedItem.ToString
            Provincia.Text = ProvinciaTrovata.Text
            If Cap.Text = "" Then TrovaCapDaComune()
            ChiudiCampiRiceraComuni()
            Stato.Focus()
        End If
    End Sub
    Private Sub ComuniTrovati_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComuniTrovati.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            ' Enter with a selected town copies it using the same address-case rule as the
            ' postcode box. Enter without a selection just closes the results and returns to the
            ' town box.
            If ComuniTrovati.SelectedItems.Count > 0 Then
                If Indirizzo.Text = UCase(Indirizzo.Text) Then
                    Cap.Text = UCase(CapTrovato.Text)
                    Comune.Text = UCase(ComuniTrovati.SelectedItem.ToString)
                    Provincia.Text = UCase(ProvinciaTrovata.Text)
                Else
                    Cap.Text = CapTrovato.Text
                    Comune.Text = ComuniTrovati.SelectedItem.ToString
                    Provincia.Text = ProvinciaTrovata.Text
                End If
                If Cap.Text = "" Then TrovaCapDaComune()
                ChiudiCampiRiceraComuni()
                Stato.Focus()
            Else
                ChiudiCampiRiceraComuni()
                Comune.Focus()
            End If
        End If
        If Asc(e.KeyChar) = Keys.Escape Then
            ChiudiCampiRiceraComuni()
            Comune.Focus()
        End If
        If Convert.ToInt32(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    Private Sub Provincia_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Provincia.KeyUp
        ' The province lookup runs only when both town and postcode are empty, so it does not
        ' override a more specific search.
        If Comune.Text = "" And Cap.Text = "" Then
            TrovaComuniDaProvincia()
        End If
    End Sub
    ''' <summary>
    ''' Shows the first Comuni row whose name exactly equals the typed town as a single result. If
    ''' there is no exact match, the results are hidden.
    ''' </summary>
    Public Sub TrovaComuneDaComune()
        Dim Comando As OleDbCommand = New OleDbCommand, Lettore As OleDbDataReader
        ComuniTrovati.Items.Clear()
        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()
        g_Comando = "Select * FROM Comuni where Comune = ? "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBCOMUNI
        Comando.Parameters.AddWithValue("@Comune", Comune.Text)
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            Lettore.Read()
            CapTrovato.Text = Lettore.Item("Cap")
            ComuneTrovato.Text = Lettore.Item("Comune")
            ProvinciaTrovata.Text = Lettore.Item("Provincia")
            ComuneTrovato.Visible = True
            ProvinciaTrovata.Visible = True
            CapTrovato.Visible = True
            ComuniTrovati.Visible = False
        Else
            ChiudiCampiRiceraComuni()
        End If
        Lettore.Close()
        ConnessioneDBCOMUNI.Close()
    End Sub


    Private Sub Comune_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Comune.KeyUp
        ' The town lookup runs on each key release only while province and postcode are both
        ' empty.
        If Provincia.Text = "" And Cap.Text = "" Then
            TrovaComuneDaComune()
        End If
    End Sub


End Class
