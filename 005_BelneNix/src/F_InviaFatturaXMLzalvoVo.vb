''' <summary>
''' Collects a customer code and an encrypted password, checks them against the remote hub web
''' service, and on success stores them in shared globals and opens the screen named by
''' g_ChiChiamaFormInvio. Load fills the fields from those globals, or from test placeholders when
''' production mode is off. For the listed callers, Load shows the login group and logs in at once
''' if both fields are filled. Closing the form in production mode saves non-empty credentials to
''' the configuration.
''' </summary>
Public Class F_InviaFatturaXMLzalvoVo

    Dim Autentificazione As com.welretec.Auth = New com.welretec.Auth

    Public InvioFEAvvenutoConSuccesso As Boolean

    Private Sub RichiediCredenziali_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles RichiediCredenziali.LinkClicked

        ' Any error while building the address or starting the browser is ignored, so a failed
        ' click simply does nothing.
        On Error Resume Next

        ' A non-empty ChromeInstallato result is used as the program that opens the
        ' credential-request page; otherwise the system's default handler opens it. The page path
        ' carries the VAT number as transformed by CriptaPartitaIvaFE.
        If ChromeInstallato() <> "" Then
            Process.Start(ChromeInstallato(), "https://www.fatturab2b.it/richiestacredenziali/" & CriptaPartitaIvaFE(g_PartitaIvaInseritaInConfigurazioni) & "/BelneNix")
        Else
            Process.Start("https://www.fatturab2b.it/richiestacredenziali/" & CriptaPartitaIvaFE(g_PartitaIvaInseritaInConfigurazioni) & "/BelneNix")
        End If

        On Error GoTo 0

    End Sub

    Private Sub F_InviaFatturaXMLzalvoVo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Credentials are saved only in production mode and only when both trimmed fields are
        ' non-empty, so the test placeholders are not saved here.
        If g_UtilizzaWebService2CSolProduzione Then
            If Trim(CodiceCliente.Text) <> "" And Trim(PasswordCifrata.Text) <> "" Then
                SalvaCredenzialiFEInConfigurazioni(Trim(CodiceCliente.Text), Trim(PasswordCifrata.Text))
            End If
        End If

    End Sub

    Private Sub F_InviaFatturaXMLzalvoVo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        CodiceCliente.Text = g_CodiceClientezalvoVo
        PasswordCifrata.Text = g_PasswordCifratazalvoVo

        ' Test mode overwrites whatever was just loaded from the globals.
        If g_UtilizzaWebService2CSolProduzione = False Then
            CodiceCliente.Text = "<CODICE_CLIENTE_TEST>"
            PasswordCifrata.Text = "<PASSWORD_TEST>"
        End If

        Select Case g_ChiChiamaFormInvio

            Case "Inviate", "Ricevute", "Contatore", "IlPortaleDelCommercialista", "UploadDocumenti"

                GroupBoxInvio.Visible = False
                GroupBoxAccedi.Visible = True

                If Trim(CodiceCliente.Text) = "" Or Trim(PasswordCifrata.Text) = "" Then
                    Accedi.Enabled = False
                Else
                    Accedi.Enabled = True
                    ' Accedi_Click is called directly and ignores both of its arguments, so the
                    ' values passed here do not matter.
                    Accedi_Click("", AcceptButton)
                End If

        End Select

    End Sub

    Private Sub CodiceCliente_TextChanged(sender As Object, e As System.EventArgs) Handles CodiceCliente.TextChanged

        ' Both buttons stay enabled only while both trimmed fields are non-empty; the password
        ' handler below applies the same rule.
        If Trim(CodiceCliente.Text) = "" Or Trim(PasswordCifrata.Text) = "" Then
            Invia.Enabled = False
            Accedi.Enabled = False
        Else
            Invia.Enabled = True
            Accedi.Enabled = True
        End If

    End Sub

    Private Sub PasswordCifrata_TextChanged(sender As Object, e As System.EventArgs) Handles PasswordCifrata.TextChanged

        If Trim(CodiceCliente.Text) = "" Or Trim(PasswordCifrata.Text) = "" Then
            Invia.Enabled = False
            Accedi.Enabled = False
        Else
            Invia.Enabled = True
            Accedi.Enabled = True
        End If

    End Sub

    Private Sub Accedi_Click(sender As Object, e As System.EventArgs) Handles Accedi.Click

        Dim Risposta As String

        If (Trim(CodiceCliente.Text) = "") Then
            MsgBox("Valorizzare le credenziali di accesso!", MsgBoxStyle.Critical)
            CodiceCliente.Focus()
            Return

        End If

        If (Trim(PasswordCifrata.Text) = "") Then
            MsgBox("Valorizzare le credenziali di accesso!", MsgBoxStyle.Critical)
            PasswordCifrata.Focus()
            Return

        End If

        ' The test hub address is used only when running from this exact startup folder, compared
        ' without regard to case, and outside production mode.
        If LCase(System.Windows.Forms.Application.StartupPath) = LCase("F:\SVILUPPO\BelneNix\Progetto\bin\Debug") And g_UtilizzaWebService2CSolProduzione = False Then

            LanvaNix_Hub1.Url = My.Settings.UrlHubFETest

        Else

            LanvaNix_Hub1.Url = My.Settings.UrlHubFE

        End If

        ' The password is sent as ASCII bytes. A reply of "0" means success; any other reply is
        ' shown to the user as the error text.
        Risposta = LanvaNix_Hub1.CheckClienteFatturaPA(Trim(CodiceCliente.Text), System.Text.Encoding.ASCII.GetBytes(Trim(PasswordCifrata.Text)))

        If Risposta <> "0" Then

            ' A failed check clears the shared credentials.
            g_CodiceClientezalvoVo = ""
            g_PasswordCifratazalvoVo = ""

            MsgBox(Risposta, MsgBoxStyle.Critical)

            Return

        End If

        ScriviVarString("RegistrazioneServizioFEEffettuato", "si")

        ' The code is stored in upper case, while the password is stored trimmed but otherwise as
        ' typed.
        g_CodiceClientezalvoVo = UCase(Trim(CodiceCliente.Text))
        g_PasswordCifratazalvoVo = Trim(PasswordCifrata.Text)


        ' A "Contatore" caller has no case here, so after a successful login this form stays open.
        Select Case g_ChiChiamaFormInvio

            Case "Inviate"

                Me.Cursor = Cursors.WaitCursor

                ' Closing before Show makes the form open again as a fresh instance, so its Load
                ' runs again.
                F_FEInviate.Close()
                F_FEInviate.Show()

                Me.Close()

                Me.Cursor = Cursors.Default

            Case "Ricevute"

                Me.Cursor = Cursors.WaitCursor

                F_FERicevute.Close()
                F_FERicevute.Show()

                Me.Close()

                Me.Cursor = Cursors.Default

            Case "IlPortaleDelCommercialista"

                Me.Cursor = Cursors.WaitCursor
                F_IlPortaleDelCommercialista.Dispose()
                F_IlPortaleDelCommercialista.Show()
                Me.Close()
                Me.Cursor = Cursors.Default

            Case "UploadDocumenti"

                Me.Cursor = Cursors.WaitCursor
                F_ConservaDocumentiXML.Dispose()
                Me.Cursor = Cursors.Default
                ' The dialog is modal, so this form closes only after the upload window returns.
                F_ConservaDocumentiXML.ShowDialog()
                Me.Close()
                Me.Cursor = Cursors.Default

        End Select

    End Sub

End Class
