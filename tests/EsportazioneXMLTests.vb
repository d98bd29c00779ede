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
                     Controllo(Of ToolStripMenuItem)(documento, "SalvaDocumento").PerformClick()
                 End Sub)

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

End Class
