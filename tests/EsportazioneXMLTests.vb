' BelneNix e-invoice export window (F_EsportazioneInvioXML), opened from a saved invoice.
Imports System.Drawing
Imports System.Windows.Forms

<Collection("BelneNix")>
Public Class EsportazioneXMLTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    ''' <summary>A saved invoice, "Invia / Esporta XML": the window, fixed at its size, holds its right-hand
    ''' column (Invia, Esporta, the button that adds a document reference) at the size the font scaling
    ''' gives it. Xvfb has no window manager to hold the window to its MaximumSize: the test measures it.</summary>
    <Fact>
    Public Sub LaFinestraContieneInviaEsportaERiferimenti()
        Dim documento = FatturaSalvata()

        Dim fuori As New List(Of String)
        Dim aperta As Boolean = False
        Using timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick, Sub()
                                       Dim esporta = Modulo(Of BelneNix.F_EsportazioneInvioXML)()
                                       If Not esporta.Visible Then Exit Sub
                                       timer.Stop()
                                       aperta = True
                                       Dim area As Size = esporta.MaximumSize - (esporta.Size - esporta.ClientSize)
                                       For Each nome In {"Invia", "Esporta", "InserisciRiferimentiDocumenti"}
                                           Dim b = Controllo(Of Button)(esporta, nome)
                                           Dim r As Rectangle = esporta.RectangleToClient(b.Parent.RectangleToScreen(b.Bounds))
                                           If r.Right > area.Width Or r.Bottom > area.Height Then fuori.Add(nome & " " & r.ToString() & " / " & area.ToString())
                                       Next
                                       esporta.Close()
                                   End Sub
            timer.Start()
            Messaggi(Sub() Controllo(Of ToolStripMenuItem)(documento, "InviaFatturaElettronica").PerformClick())
        End Using
        Assert.True(aperta)
        Assert.Empty(fuori)
    End Sub

    ''' <summary>A new invoice with one line and the given DDT references (number, date), saved.</summary>
    Private Function FatturaSalvata(ParamArray ByVal ddt As String()) As BelneNix.F_Documenti
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        Controllo(Of ToolStripMenuItem)(principale, "NuovoDocumento").DropDownItems("FA").PerformClick()
        Dim documento = Modulo(Of BelneNix.F_Documenti)()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        Messaggi(Sub()
                     righe.Focus()
                     righe.CurrentCell = righe(0, 0)
                     Tasto(documento, Keys.F8)
                     Scrivi(righe, 0, 1, "Consulenza")
                     Scrivi(righe, 0, 3, "1")
                     Scrivi(righe, 0, 4, "100")
                     righe.CurrentCell = righe(9, 0)
                     For i = 0 To ddt.Length - 1 Step 2
                         Controllo(Of TextBox)(documento, "RiferimentoDocumento").Text = "DDT"
                         Controllo(Of TextBox)(documento, "NumeroDocumentoRiferimento").Text = ddt(i)
                         Controllo(Of TextBox)(documento, "DataDocumentoRiferimento").Text = ddt(i + 1)
                         documento.InserisciRiferimento_Click(Nothing, EventArgs.Empty)
                     Next
                     Controllo(Of ToolStripMenuItem)(documento, "SalvaDocumento").PerformClick()
                 End Sub)
        Return documento
    End Function

    ''' <summary>A saved invoice with two DDT references: in "Invia / Esporta XML", "Importa rif. DDT" fills the
    ''' references grid (bound rows) and enables "Associazione tra i riferimenti inseriti e le righe".</summary>
    <Fact>
    Public Sub ImportaDDTAbilitaAssociazioni()
        Dim documento = FatturaSalvata("10", "01/12/2026", "11", "02/12/2026")
        Dim righe As Integer = 0, abilitato As Boolean = False
        Using timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick, Sub()
                                       Dim esporta = Modulo(Of BelneNix.F_EsportazioneInvioXML)()
                                       If Not esporta.Visible Then Exit Sub
                                       timer.Stop()
                                       Controllo(Of Button)(esporta, "ImportaDDT").PerformClick()
                                       righe = Controllo(Of DataGridView)(esporta, "GrigliaRiferimentiDocumenti").RowCount
                                       abilitato = Controllo(Of Button)(esporta, "ApriAssociazioni").Enabled
                                       esporta.Close()
                                   End Sub
            timer.Start()
            Messaggi(Sub() Controllo(Of ToolStripMenuItem)(documento, "InviaFatturaElettronica").PerformClick())
        End Using
        Assert.Equal(2, righe)
        Assert.True(abilitato)
    End Sub

End Class
