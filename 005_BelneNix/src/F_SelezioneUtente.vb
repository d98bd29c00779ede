' Lets the operator pick a login identity, either the fixed "Amministratore" entry or one of up to
' 100 active users from TabellaUtenti, and checks its password before opening F_PrimoAvvio. On
' load the list is filled and the name last used for this database is restored from a per-user ini
' file. Each change of selection queries again whether that identity has a password, which shows
' or hides the password box and the recovery link. Login runs PasswordVerificata, saves the name,
' sizes F_PrimoAvvio and runs shared setup routines before this form closes. All queries share the
' open ConnessioneDB and the global g_Comando.
Imports MySql.Data.MySqlClient
Public Class F_SelezioneUtente

    Private Sub Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esci.Click

        ' Errors are ignored so that a failure closing either shared connection cannot keep End
        ' from terminating the process.
        On Error Resume Next
        If ConnessioneDB.State = ConnectionState.Open Then ConnessioneDB.Close()
        If ConnessioneDB_FILE.State = ConnectionState.Open Then ConnessioneDB_FILE.Close()
        End
        On Error GoTo 0

    End Sub

    ' As in F_EsportazioneInvioXML: the window is fixed at its size, Windows scales MinimumSize/MaximumSize
    ' with the form's font scaling (AutoScaleMode), Mono does not and cut off the edge of the window.
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        MyBase.ScaleControl(factor, specified)
        MinimumSize = Size : MaximumSize = Size
    End Sub

    Private Sub F_SelezioneUtente_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        ' Centres the form vertically on the primary working area, then raises it by 50 pixels;
        ' for example, a working height of 1040 and a form height of 300 give 520 - 150 - 50 =
        ' 320.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2) - 50

        CaricaUtenti()
        ' The stored name replaces the "Amministratore" default that CaricaUtenti just set; the
        ' key section is the database name, so each database remembers its own last user, and a
        ' missing entry yields "".
        Utente.Text = LeggiSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\BelneNix\" + g_FileConfigurazioni, g_NomeDatabase, "UtenteUltimoAccesso", "", False)

        PasswordUtente.Focus()

    End Sub

    ''' <summary>
    ''' Fills two parallel lists: IndiceUtente holds each row's Indice at the same position as its
    ''' name in Utente, with position 0 reserved for Amministratore and its "0".
    ''' </summary>
    Sub CaricaUtenti()

        Dim Comando As New MySqlCommand
        Dim Riga As MySqlDataReader
        Dim Contatore As Integer

        Utente.Text = ""
        Utente.Items.Clear()
        IndiceUtente.Items.Clear()

        Utente.Items.Add("Amministratore")
        IndiceUtente.Items.Add("0")

        g_Comando = "Select * FROM TabellaUtenti WHERE Attivo = 1 ORDER BY NomeUtente "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Riga = Comando.ExecuteReader()

        ' Starts at 1 to count the Amministratore entry, so the loop exits once 100 user rows have
        ' been added (Contatore becomes 101).
        Contatore = 1

        If Riga.HasRows Then
            Do While Riga.Read
                IndiceUtente.Items.Add(Riga.Item("Indice"))
                Utente.Items.Add(Riga.Item("NomeUtente"))
                Contatore = Contatore + 1
                If Contatore > 100 Then Exit Do
            Loop
            Utente.Enabled = True
        Else
            ' With no active users the combo is disabled and only Amministratore can log in.
            Utente.Enabled = False
        End If
        ' The reader must be closed before any other command runs on ConnessioneDB, because the
        ' connection allows only one open reader.
        Riga.Close()

        Utente.Text = "Amministratore"

    End Sub

    Private Sub Utente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Utente.SelectedIndexChanged

        ' Shows or hides the password box and recovery link for the newly selected identity before
        ' the picture is swapped.
        ControllaEsistenzaPassword()

        Select Case Utente.Text
            Case "Amministratore"
                Immagine.Image = ImmagineDefaultAmministratore.Image
            Case Else
                Immagine.Image = ImmagineDefaultUtente.Image
        End Select

    End Sub

    Private Sub PasswordUtente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PasswordUtente.KeyPress

        Select Case Asc(e.KeyChar)
            Case 13 'invio
                ' The login handler ignores its arguments, so Enter in the password box acts
                ' exactly like clicking Accedi.
                CommandAccedi_Click("", AcceptButton)
        End Select

    End Sub

    Function ControllaEsistenzaPassword() As Boolean

        Dim Comando As New MySqlCommand
        Dim Riga As MySqlDataReader

        ' Both controls start hidden, so every path that finds no usable password, including a
        ' name matching no row, leaves them hidden and returns False.
        PasswordUtente.Visible = False
        RecuperoPassword.Visible = False

        ControllaEsistenzaPassword = False

        If Utente.Text = "Amministratore" Then

            ' The administrator password is the first TabellaConfigurazioni row with a non-empty
            ' PasswordProgramma, the same query PasswordVerificata uses.
            g_Comando = "Select PasswordProgramma FROM TabellaConfigurazioni where PasswordProgramma <> '' "
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Riga = Comando.ExecuteReader()

            If Riga.HasRows Then

                Riga.Read()
                If Riga.Item("PasswordProgramma") <> "" Then
                    PasswordUtente.Visible = True
                    RecuperoPassword.Visible = True
                    ControllaEsistenzaPassword = True
                    PasswordUtente.Focus()
                Else
                    PasswordUtente.Visible = False
                    RecuperoPassword.Visible = False
                    ControllaEsistenzaPassword = False
                End If

            End If

            Riga.Close()

        Else

            g_Comando = "Select PasswordUtente FROM TabellaUtenti where NomeUtente = @NomeUtente "
            Comando.CommandText = g_Comando
            Comando.Parameters.AddWithValue("@NomeUtente", Utente.Text)
            Comando.Connection = ConnessioneDB
            Riga = Comando.ExecuteReader()

            If Riga.HasRows Then

                Riga.Read()
                ' A NULL password counts as having no password.
                If Not IsDBNull(Riga.Item("PasswordUtente")) Then
                    If Riga.Item("PasswordUtente") <> "" Then
                        PasswordUtente.Visible = True
                        RecuperoPassword.Visible = True
                        ControllaEsistenzaPassword = True
                        PasswordUtente.Focus()
                    Else
                        PasswordUtente.Visible = False
                        RecuperoPassword.Visible = False
                        ControllaEsistenzaPassword = False
                    End If

                End If

            End If
            Riga.Close()

        End If

    End Function

    Sub CaricaDimensioniFormPrimoAvvio()

        ' Dir returns "" when the file is missing; in that case F_PrimoAvvio opens maximised
        ' instead of at the saved size.
        If Dir(g_CartellaCondivisa + "\ResizeFormIniziale.ini") <> "" Then
            F_PrimoAvvio.Width = LeggiSuIni(g_CartellaCondivisa + "\ResizeFormIniziale.ini", "ResizeFormIniziale", "FormAvvioWidth", "", False)
            F_PrimoAvvio.Height = LeggiSuIni(g_CartellaCondivisa + "\ResizeFormIniziale.ini", "ResizeFormIniziale", "FormAvvioHeight", "", False)
            F_PrimoAvvio.StartPosition = FormStartPosition.CenterScreen
        Else
            F_PrimoAvvio.WindowState = FormWindowState.Maximized
        End If

    End Sub

    Function PasswordVerificata() As Boolean

        Dim Comando As New MySqlCommand
        Dim Riga As MySqlDataReader

        ' Starts as True, so login passes whenever no stored password is found: no configuration
        ' row, no user row, or a NULL user password.
        PasswordVerificata = True

        If Utente.Text = "Amministratore" Then

            g_Comando = "Select PasswordProgramma FROM TabellaConfigurazioni where PasswordProgramma <> '' "
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Riga = Comando.ExecuteReader()

            If Riga.HasRows Then

                Riga.Read()
                ' Both sides are trimmed, so leading and trailing spaces in either the stored or
                ' the typed password are ignored.
                If Not Trim(Riga.Item("PasswordProgramma")) = Trim(PasswordUtente.Text) Then
                    PasswordVerificata = False
                    MsgBox("Password Errata!", MsgBoxStyle.Critical)
                    PasswordUtente.Focus()
                End If

            End If

            Riga.Close()

        Else

            g_Comando = "Select PasswordUtente FROM TabellaUtenti where NomeUtente = @NomeUtente "
            Comando.CommandText = g_Comando
            Comando.Parameters.AddWithValue("@NomeUtente", Utente.Text)
            Comando.Connection = ConnessioneDB
            Riga = Comando.ExecuteReader()

            If Riga.HasRows Then

                Riga.Read()
                If Not IsDBNull(Riga.Item("PasswordUtente")) Then
                    If Trim(Riga.Item("PasswordUtente")) <> Trim(PasswordUtente.Text) Then
                        PasswordVerificata = False
                        MsgBox("Password Errata!", MsgBoxStyle.Critical)
                    End If
                End If
            End If

            Riga.Close()

        End If

    End Function

    Public Sub CommandAccedi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandAccedi.Click

        Dim CasualeLogo As New Random

        ' On failure the text is selected so the next keystrokes replace the wrong password.
        If Not PasswordVerificata() Then
            PasswordUtente.Focus()
            PasswordUtente.SelectAll()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' g_Utente is the global holding the logged-in name for the rest of the program.
        g_Utente = Utente.Text

        ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\BelneNix\" + g_FileConfigurazioni, g_NomeDatabase, "UtenteUltimoAccesso", Utente.Text, False)

        CommandAccedi.Enabled = False
        Esci.Enabled = False
        ' Disables the buttons against a second click and shrinks the form, then Refresh repaints
        ' it at once, before the setup calls below run.
        Me.Height = 185
        Me.Refresh()

        AggiungiClienteGenerico()
        CaricaDimensioniFormPrimoAvvio()
        ImpostaPartitaIvaConfigurazioniCloud()
        Me.Cursor = Cursors.Default
        ' The next form is shown before this one closes.
        F_PrimoAvvio.Show()
        Me.Close()

    End Sub

    Private Sub RecuperoPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecuperoPassword.Click

        ' Any runtime error jumps to L0, which only closes the reader and leaves without a
        ' message.
        On Error GoTo L0

        Dim Comando As New MySqlCommand
        Dim Domanda As String
        Dim ImpostatoDomandaPassword As Boolean = False
        Dim Input As String
        Dim Riga As MySqlDataReader
        Dim Risposta As String = ""
        Dim Risposta_Input As String = ""
        Dim PasswordProgramma As String = ""
        Dim Contatore As Integer
        Dim PasswordAmministratore As String = ""
        Dim Suggerimento As String = ""

        ' Only the first configuration row with indice above 0 is read for the question, answer,
        ' password and hint.
        g_Comando = "Select * FROM TabellaConfigurazioni WHERE indice > 0 "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Riga = Comando.ExecuteReader()

        If Riga.HasRows Then

            Riga.Read()
            If Not IsDBNull(Riga.Item("DomandaRecuperoPassword")) Then
                If Riga.Item("DomandaRecuperoPassword") <> "" Then
                    ImpostatoDomandaPassword = True
                    Domanda = Trim(Riga.Item("DomandaRecuperoPassword"))
                    ' Appends a question mark when the stored question lacks one.
                    If Mid(Domanda, Len(Domanda), 1) <> "?" Then Domanda = Domanda + "?"
                    Risposta = Trim(Riga.Item("RispostaRecuperoPassword"))
                    ' Masks the password, keeping its first two characters and adding one asterisk
                    ' per remaining character; "abcdef" becomes "ab****", and with two or fewer
                    ' characters the loop adds nothing.
                    PasswordAmministratore = Mid(Riga.Item("PasswordProgramma"), 1, 2)

                    For Contatore = 1 To Len(Riga.Item("PasswordProgramma")) - 2
                        PasswordAmministratore = PasswordAmministratore + "*"
                    Next

                    Suggerimento = Riga.Item("SuggerimentoRecuperoPassword")

                End If
            End If

        End If

        Riga.Close()

        If ImpostatoDomandaPassword = False Then
            MsgBox("Nessuna domanda impostata per recupero password!", MsgBoxStyle.Exclamation)
        Else
            Input = Trim(InputBox(Domanda, "Recupero Password"))
            ' The trimmed answer must match the trimmed stored answer exactly; cancelling the
            ' InputBox gives "", which shows no error message.
            If Input = Risposta Then
                If Suggerimento <> "" Then
                    ' Shows only the masked password, plus the hint when one is stored.
                    MsgBox("La password per accedere al database è:" + vbLf + vbCr + vbLf + vbCr + PasswordAmministratore + vbLf + vbCr + vbLf + vbCr + "Suggerimento: " + Suggerimento, MsgBoxStyle.Information)
                Else
                    MsgBox("La password per accedere al database è:" + vbLf + vbCr + vbLf + vbCr + PasswordAmministratore, MsgBoxStyle.Information)
                End If
            Else
                If Input <> "" Then
                    MsgBox("Risposta errata!", MsgBoxStyle.Critical)
                End If
            End If
        End If

        Exit Sub

L0:

        ' Closes the reader after an error.
        Riga.Close()

    End Sub

End Class
