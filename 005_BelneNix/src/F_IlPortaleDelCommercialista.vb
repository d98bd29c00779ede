''' <summary>
''' Lets the user link, unlink or look up an accountant's association with an online invoice portal
''' by opening portal pages in a browser. The load handler fills the company VAT number from
''' configuration. Each button builds a page address from an action word plus VAT numbers encoded by
''' CriptaPartitaIvaFE. Every launch tries the path returned by ChromeInstallato first and otherwise
''' hands the address to the system's default handler. Linking and unlinking are logged through
''' ScriviLog unless g_DisabilitaLogOperazioni is set; the info request is not logged.
''' </summary>
Public Class F_IlPortaleDelCommercialista

    Private Sub F_IlPortaleDelCommercialista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then Me.Icon = g_IconaForm
        PartitaIva.Text = g_PartitaIvaInseritaInConfigurazioni
    End Sub

    Private Sub AssociaCommercialista_Click(sender As Object, e As EventArgs) Handles AssociaCommercialista.Click

        ' The length test runs before ControllaPIVA, so a 10-digit entry gets its own message.
        ' Either failure puts focus back on the field and stops before any browser opens.
        If PartitaIvaCommercialista.TextLength <> 11 Then MsgBox("Attenzione, la partita iva del commercialista non è valida!", MsgBoxStyle.Critical) : PartitaIvaCommercialista.Focus() : Exit Sub

        If ControllaPIVA(PartitaIvaCommercialista.Text) = False Then MsgBox("Attenzione, la partita iva del commercialista inserita non è valida!", MsgBoxStyle.Critical) : PartitaIvaCommercialista.Focus() : Exit Sub

        ' ChromeInstallato is called twice: once to test for an empty result, once for the
        ' executable path.
        If ChromeInstallato() <> "" Then
            ' Both numbers are trimmed before encoding, so stray spaces do not change the address.
            Process.Start(ChromeInstallato(), "https://www.invoiceportal.example/associazioni/INSERT/" + CriptaPartitaIvaFE(Trim(PartitaIva.Text)) + "/" + CriptaPartitaIvaFE(Trim(PartitaIvaCommercialista.Text)))
        Else
            Process.Start("https://www.invoiceportal.example/associazioni/INSERT/" + CriptaPartitaIvaFE(Trim(PartitaIva.Text)) + "/" + CriptaPartitaIvaFE(Trim(PartitaIvaCommercialista.Text)))
        End If

        ' Logging runs only once the launch call returns, so it records the request, not the
        ' portal's answer.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Associazione commercialista dal portale ""invoiceportal.example"" (P.Iva " & PartitaIvaCommercialista.Text & ")", False)

    End Sub

    Private Sub Disassocia_Click(sender As Object, e As EventArgs) Handles Disassocia.Click
        If ChromeInstallato() <> "" Then
            ' Removal needs only the company's own number, so the accountant field is not checked.
            Process.Start(ChromeInstallato(), "https://www.invoiceportal.example/associazioni/DELETE/" + CriptaPartitaIvaFE(Trim(PartitaIva.Text)))
        Else
            Process.Start("https://www.invoiceportal.example/associazioni/DELETE/" + CriptaPartitaIvaFE(Trim(PartitaIva.Text)))
        End If
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Rimozione associazione commercialista dal portale ""invoiceportal.example""", False)
    End Sub

    Private Sub InfoAssociazione_Click(sender As Object, e As EventArgs) Handles InfoAssociazione.Click
        If ChromeInstallato() <> "" Then
            Process.Start(ChromeInstallato(), "https://www.invoiceportal.example/associazioni/INFO/" + CriptaPartitaIvaFE(Trim(PartitaIva.Text)))
        Else
            Process.Start("https://www.invoiceportal.example/associazioni/INFO/" + CriptaPartitaIvaFE(Trim(PartitaIva.Text)))
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If ChromeInstallato() <> "" Then
            ' The link text holds no scheme, so one is prefixed.
            Process.Start(ChromeInstallato(), "https://" & LinkLabel1.Text)
        Else
            Process.Start("https://" & LinkLabel1.Text)
        End If
    End Sub
End Class
