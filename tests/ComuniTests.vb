' Shared pieces that several jobs of BelneNix rest on, each through the program's own code: ScriviSuIni with a
' value of Nothing, a document type saved with its log line, and the configuration row of a new archive that
' every report reads. (The INI text of the kernel32 stand-in is tried through Email.exe in EmailTests.)
Imports System.Windows.Forms

<Collection("BelneNix")>
Public Class ComuniTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    <Fact>
    Public Sub ScriviSuIniConNothingTogliLaChiaveComeSuWindows()
        ' as EseguiAggiornamentoFESuDBLocale writes the cloud keys of a local database (g_IPServer is Nothing)
        Dim ini As String = Path.Combine(m_AppData.Cartella, "BelneNix", "FE-BelneNix.ini")
        File.WriteAllText(ini, "[Parametri]" & vbCrLf & "IPCloud=127.0.0.1" & vbCrLf & "PortaCloud=3306" & vbCrLf)
        Dim scriviSuIni = GetType(BelneNix.F_PrimoAvvio).Assembly.GetType("BelneNix.FunzioniGenerali").GetMethod("ScriviSuIni")
        Assert.True(CBool(scriviSuIni.Invoke(Nothing, {ini, "Parametri", "IPCloud", Nothing, False})))
        Assert.Equal("[Parametri]" & vbCrLf & "PortaCloud=3306" & vbCrLf, File.ReadAllText(ini))
    End Sub

    <Fact>
    Public Sub NuovoTipoDiDocumentoSalvatoDaTabelleDocumenti()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "DocumentiToolStripMenuItem").PerformClick()
        Dim tabella = Modulo(Of BelneNix.F_TabellaDocumenti)()
        Controllo(Of ComboBox)(tabella, "Codice").Text = "PF"
        Controllo(Of ComboBox)(tabella, "Documento").Text = "Proforma"
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(tabella, "Inserisci").PerformClick()))

        Dim dati As String = m_Nome & "_dati"
        Assert.Equal("Proforma", EseguiMySql("SELECT Documento FROM TabellaTipiDiDocumenti WHERE Codice = 'PF'", dati))
        Assert.Equal(1L, CLng(EseguiMySql("SELECT COUNT(*) FROM TabellaParametriDocumenti WHERE CodiceDocumentoAssociato = 'PF'", dati)))
    End Sub

    <Fact>
    Public Sub ListinoPrezziDiUnArchivioNuovoStampaIPrezzi()
        Assert.Empty(Messaggi(AddressOf Accedi))
        ' one article, and no configuration saved yet: the report reads the row the new archive was given
        EseguiMySql("INSERT INTO TabellaArticoli (Codice, Descrizione, Descrizione255, CodiceIva, ValoreIva, PrezzoVendita1, ArticoloAttivo, " &
                    "Tipologia, InTuttiIMagazzini, Magazzino01) VALUES ('CAFFE', 'Caffè', 'Caffè', '22', 22, 12.5, 1, 'Articolo', 1, 1)", m_Nome & "_dati")
        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        Controllo(Of ToolStripMenuItem)(principale, "Magazzin").PerformClick()
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_Magazzino)(), "StampaListinoPrezzi").PerformClick()
        Dim pagina As String = Controllo(Of Object)(Modulo(Of BelneNix.F_AnteprimaDiStampa)(), "Viewer1").Document.Pages(0).Text
        Assert.Contains("CAFFE - Caffè", pagina)
        Assert.Contains("12,50", pagina)
    End Sub

End Class
