' BelneNix in this process, its forms driven as the user drives them (the test is the user at the
' keyboard): the start form chooses a local database on the MariaDB of setup.sh (user belnenix), the
' program creates its tables and default data, the administrator logs in and the main window opens.
' The forms are VB default instances (My.Forms), as the program's own code reaches them. %APPDATA% is
' a folder of the tests (XDG_CONFIG_HOME); every test has its own databases and drops them.
Imports System.Reflection
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient

<CollectionDefinition("BelneNix", DisableParallelization:=True)>
Public Class CollezioneBelneNix
    Implements ICollectionFixture(Of AppDataBelneNix)
End Class

''' <summary>The %APPDATA% of BelneNix for all its tests: the program's module globals keep the first path they see.</summary>
Public Class AppDataBelneNix
    Implements IDisposable

    Public ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "belnenix-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly m_Precedente As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Cartella, "BelneNix"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Cartella)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", m_Precedente)
        Directory.Delete(Cartella, True)
    End Sub
End Class

''' <summary>A session of BelneNix on databases of its own: the base of the BelneNix test classes, which
''' share one %APPDATA% (collection "BelneNix").</summary>
<Collection("BelneNix")>
Public MustInherit Class SessioneBelneNix
    Implements IDisposable

    Protected Const Utente As String = "belnenix"
    Protected ReadOnly m_AppData As AppDataBelneNix
    Protected ReadOnly m_Nome As String = "belnenix" & Guid.NewGuid().ToString("N").Substring(0, 8)

    Public Sub New(ByVal appData As AppDataBelneNix)
        m_AppData = appData
        EseguiMySql("CREATE DATABASE " & m_Nome & "_dati; CREATE DATABASE " & m_Nome & "_file;")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' the logo loader of the main window (a worker that opens F_CaricaDati) ends while the
        ' session's connections are open, not in a later test
        For Each principale In Application.OpenForms.OfType(Of BelneNix.F_PrimoAvvio)().ToList()
            Dim caricamento = Controllo(Of System.ComponentModel.BackgroundWorker)(principale, "BackgroundWorkerCaricaDati")
            Do While caricamento.IsBusy
                Application.DoEvents()
            Loop
        Next
        Dim selezione = Modulo(Of BelneNix.F_SelezioneDatabase)()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f IsNot selezione Then f.Dispose()
        Next
        ' Esci closes the two connections of the session
        selezione.Show()
        Controllo(Of Button)(selezione, "Esci").PerformClick()
        selezione.Dispose()
        MySqlConnection.ClearAllPools()
        EseguiMySql("DROP DATABASE IF EXISTS " & m_Nome & "_dati; DROP DATABASE IF EXISTS " & m_Nome & "_file;")
    End Sub

    ''' <summary>The default instance of a form (My.Forms.X), the one the program's code uses.</summary>
    Protected Shared Function Modulo(Of T As Form)() As T
        Dim mio = GetType(BelneNix.F_SelezioneDatabase).Assembly.GetType("BelneNix.My.MyProject")
        Dim forms = mio.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(GetType(T).Name).GetValue(forms), T)
    End Function

    Protected Shared Function Controllo(Of T)(ByVal f As Form, ByVal nome As String) As T
        Return CType(f.GetType().GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f), T)
    End Function

    Protected Shared Function EseguiMySql(ByVal sql As String, Optional ByVal database As String = "") As Object
        Using c As New MySqlConnection("Server=127.0.0.1;Port=3306;User Id=" & Utente & ";Password=" & Utente & ";Database=" & database & ";")
            c.Open()
            Return New MySqlCommand(sql, c).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Runs the action, answering (closing) each message box the code opens; returns their texts.</summary>
    Protected Shared Function Messaggi(ByVal azione As Action) As List(Of String)
        Dim testi As New List(Of String)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           Dim testo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           If testo IsNot Nothing Then testi.Add(CStr(testo.GetValue(f))) : f.Close()
                                       Next
                                   End Sub
            timer.Start()
            azione()
        End Using
        Return testi
    End Function

    ''' <summary>Database locale: the name added to the list ("Elenco ..."), server, user and password, Accedi;
    ''' then the administrator (no password in a new archive) presses Entra.</summary>
    Protected Sub Accedi()
        File.WriteAllText(Path.Combine(m_AppData.Cartella, "BelneNix", "DatabaseLocaliAccesso.ini"), "[ElencoDatabase]" & vbCrLf & "NomeDatabase1=" & m_Nome & vbCrLf)
        Dim selezione = Modulo(Of BelneNix.F_SelezioneDatabase)()
        selezione.Show()
        Controllo(Of RadioButton)(selezione, "TipoDatabaseLocale").Checked = True
        selezione.CaricaElencoDatabase()
        Controllo(Of ComboBox)(selezione, "NomeDatabase").Text = m_Nome
        Controllo(Of TextBox)(selezione, "IPMySqlLocale").Text = "127.0.0.1"
        Controllo(Of TextBox)(selezione, "PortaMySqlLocale").Text = "3306"
        Controllo(Of TextBox)(selezione, "UtenteMySqlLocale").Text = Utente
        Controllo(Of TextBox)(selezione, "PasswordMySqlLocale").Text = Utente
        Controllo(Of Button)(selezione, "Accedi").PerformClick()

        Dim login = Modulo(Of BelneNix.F_SelezioneUtente)()
        Assert.Equal("Amministratore", Controllo(Of ComboBox)(login, "Utente").Text)
        Controllo(Of Button)(login, "CommandAccedi").PerformClick()
        ' the main window comes to the front (Xvfb has no window manager to activate it)
        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(principale, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>A click of the left button on a cell: WM_LBUTTONDOWN, then WM_LBUTTONUP, at its centre.</summary>
    Protected Shared Sub Clic(ByVal griglia As DataGridView, ByVal colonna As Integer, ByVal riga As Integer)
        Dim cella = griglia.GetCellDisplayRectangle(colonna, riga, False)
        Dim punto As New IntPtr((cella.Y + cella.Height \ 2) << 16 Or (cella.X + cella.Width \ 2))
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        wndProc.Invoke(griglia, {Message.Create(griglia.Handle, &H201, New IntPtr(1), punto)})
        Application.DoEvents()
        wndProc.Invoke(griglia, {Message.Create(griglia.Handle, &H202, IntPtr.Zero, punto)})
        Application.DoEvents()
    End Sub

    ''' <summary>A cell of the lines typed in as the user does: the cell becomes current and opens for
    ''' editing (EditOnEnter, the grid has the focus), the text, then the end of the edit (Invio).</summary>
    Protected Shared Sub Scrivi(ByVal righe As DataGridView, ByVal riga As Integer, ByVal colonna As Integer, ByVal testo As String)
        righe.Focus()
        righe.CurrentCell = righe(colonna, riga)
        If Not righe.IsCurrentCellInEditMode Then righe.BeginEdit(True)
        righe.EditingControl.Text = testo
        righe.EndEdit()
        Application.DoEvents()
    End Sub

    ''' <summary>A key pressed in the window (its KeyDown, KeyPreview on).</summary>
    Protected Shared Sub Tasto(ByVal f As Form, ByVal tasto As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(tasto)})
        Application.DoEvents()
    End Sub

End Class

<Collection("BelneNix")>
Public Class BelneNixTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    <Fact>
    Public Sub DallaSceltaDelDatabaseAllaFinestraPrincipale()
        Assert.Empty(Messaggi(AddressOf Accedi))

        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        Assert.True(principale.Visible)
        Assert.EndsWith(m_Nome & "_dati    -    Amministratore", principale.Text)
        Assert.NotEqual(0, Controllo(Of TabControl)(principale, "PanelInfo").TabCount)
        Assert.False(Modulo(Of BelneNix.F_SelezioneDatabase)().Visible)
        Assert.Contains("Fattura", Controllo(Of ToolStripMenuItem)(principale, "NuovoDocumento").DropDownItems("FA").Text)

        ' the schema, the version of the program and the default data of a new archive
        Dim dati As String = m_Nome & "_dati"
        Assert.True(CLng(EseguiMySql("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = '" & dati & "'")) >= 80)
        Assert.Equal(2L, CLng(EseguiMySql("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = '" & m_Nome & "_file' AND table_name IN ('TabellaImmagini', 'TabellaAllegati')")))
        Assert.Equal(GetType(BelneNix.F_PrimoAvvio).Assembly.GetName().Version.ToString(3), EseguiMySql("SELECT Versione FROM TabellaApp", dati))
        Assert.Equal(1L, CLng(EseguiMySql("SELECT COUNT(*) FROM TabellaConfigurazioni", dati)))
        Assert.Equal("Fattura", EseguiMySql("SELECT Documento FROM TabellaTipiDiDocumenti WHERE Codice = 'FA'", dati))
        Assert.Equal(22.0, CDbl(EseguiMySql("SELECT Valore FROM TabellaIva WHERE Predefinita = 1", dati)))
        Assert.Equal(1L, CLng(EseguiMySql("SELECT COUNT(*) FROM TabellaAnagrafiche WHERE Codice = 'CLIGEN'", dati)))

        ' the next start proposes the same database and user
        Dim ini As String = File.ReadAllText(Path.Combine(m_AppData.Cartella, "BelneNix", "Config-BelneNix.ini"))
        Assert.Contains("UltimoDatabase=" & m_Nome, ini)
        Assert.Contains("[" & dati & "]" & vbLf & "UtenteUltimoAccesso=Amministratore", ini.Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub CambiaDatabaseUtenteTornaAllaSceltaDelDatabase()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        ' under Mono the logo loader (F_CaricaDati, closed in its own Load) stayed listed among the open
        ' forms after its Dispose, and closing all the forms went round for ever
        Controllo(Of ToolStripMenuItem)(principale, "Disconnetti").PerformClick()
        Assert.True(principale.IsDisposed)
        Assert.True(Modulo(Of BelneNix.F_SelezioneDatabase)().Visible)
    End Sub

    <Fact>
    Public Sub FatturaConDueRigheSalvataERicaricata()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        Controllo(Of ToolStripMenuItem)(principale, "NuovoDocumento").DropDownItems("FA").PerformClick()

        Dim documento = Modulo(Of BelneNix.F_Documenti)()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        ' two lines added with F8 ("aggiungi riga"); the VAT cell, entered, takes the default rate (22)
        Dim testi = Messaggi(Sub()
                                 righe.Focus()
                                 righe.CurrentCell = righe(0, 0)
                                 Tasto(documento, Keys.F8)
                                 Scrivi(righe, 0, 1, "Consulenza")
                                 Scrivi(righe, 0, 3, "2")
                                 Scrivi(righe, 0, 4, "10")
                                 righe.CurrentCell = righe(9, 0)
                                 Tasto(documento, Keys.F8)
                                 Scrivi(righe, 1, 1, "Materiale")
                                 Scrivi(righe, 1, 3, "3")
                                 Scrivi(righe, 1, 4, "1,5")
                                 righe.CurrentCell = righe(9, 1)
                                 Controllo(Of ToolStripMenuItem)(documento, "SalvaDocumento").PerformClick()
                             End Sub)
        Assert.Empty(testi)
        Dim indice As String = Controllo(Of TextBox)(documento, "Indice").Text
        documento.Dispose()

        ' the saved document, then reloaded in a new window as the window loads a chosen document (g_IndiceDocumento)
        Dim dati As String = m_Nome & "_dati"
        Assert.Equal(24.5, CDbl(EseguiMySql("SELECT TotaleImponibile FROM TabellaDocumenti WHERE Indice = " & indice, dati)))
        Assert.Equal(5.39, CDbl(EseguiMySql("SELECT TotaleIva FROM TabellaDocumenti WHERE Indice = " & indice, dati)))
        Assert.Equal(29.89, CDbl(EseguiMySql("SELECT TotaleDocumento FROM TabellaDocumenti WHERE Indice = " & indice, dati)))
        Assert.Equal(2L, CLng(EseguiMySql("SELECT COUNT(*) FROM TabellaRighe WHERE IndiceDocumento = " & indice, dati)))
        Assert.Equal(5.39, CDbl(EseguiMySql("SELECT Importo FROM TabellaIvaDelDocumento WHERE Codice = '22' AND IndiceDocumento = " & indice, dati)))
        documento = Modulo(Of BelneNix.F_Documenti)()
        documento.Show()
        documento.PulisciCampi()
        Controllo(Of TextBox)(documento, "Indice").Text = indice
        documento.CaricaDocumento()
        righe = Controllo(Of DataGridView)(documento, "Righe")
        Assert.Equal("Consulenza", righe(1, 0).FormattedValue)
        Assert.Equal("Materiale", righe(1, 1).FormattedValue)
        Assert.Equal("FA", Controllo(Of ComboBox)(documento, "CodiceDocumento").Text)
        Assert.Equal("24,50 €", Controllo(Of Label)(documento, "TotaleImponibile").Text)
        Assert.Equal("5,39 €", Controllo(Of Label)(documento, "TotaleIva").Text)
        Assert.Equal("29,89 €", Controllo(Of Label)(documento, "TotaleDocumento").Text)
        Dim iva = Controllo(Of DataGridView)(documento, "GrigliaIvaDocumento")
        Assert.Equal({"22", "24,50", "5,39"}, {iva(0, 0).FormattedValue, iva(2, 0).FormattedValue, iva(3, 0).FormattedValue})
    End Sub

    <Fact>
    Public Sub LogOperazioniDiUnGiorno()
        Assert.Empty(Messaggi(AddressOf Accedi))
        ' the access of this session (now) and an operation of three days ago
        EseguiMySql("INSERT INTO TabellaLog (Utente, NomeComputer, DataEdOra, Descrizione) VALUES ('Amministratore', 'pc', '" & Date.Today.AddDays(-3).ToString("yyyy-MM-dd") & " 10:30:00', 'Operazione')", m_Nome & "_dati")
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "LogOperazioni").PerformClick()
        Dim log = Modulo(Of BelneNix.F_LogOperazioni)()
        Dim griglia = Controllo(Of DataGridView)(log, "Griglia")
        Dim utente = Controllo(Of ComboBox)(log, "Utente")
        Assert.Equal(2, griglia.RowCount)
        ' a day typed in Data, then the user chosen in its list (the rows are read again)
        Controllo(Of TextBox)(log, "Data").Text = Date.Today.ToString("dd/MM/yyyy")
        utente.SelectedItem = "Amministratore"
        Assert.Equal({"Accesso"}, griglia.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(4).FormattedValue)))
        Controllo(Of TextBox)(log, "Data").Text = Date.Today.AddDays(-1).ToString("dd/MM/yyyy")
        utente.SelectedItem = ""
        Assert.Equal(0, griglia.RowCount)
    End Sub

    <Fact>
    Public Sub PartitaIvaDellAccountSalvataInConfigurazioni()
        ' the vendor account's VAT number (setting PartitaIvaAccount) is written at the login into a new company
        Dim impostazioni = CType(GetType(BelneNix.F_PrimoAvvio).Assembly.GetType("BelneNix.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.SettingsBase)
        impostazioni("PartitaIvaAccount") = "01234567897"
        Try
            Assert.Empty(Messaggi(AddressOf Accedi))
        Finally
            impostazioni("PartitaIvaAccount") = ""
        End Try
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "Configurazioni").PerformClick()
        Dim configurazioni = Modulo(Of BelneNix.F_Configurazioni)()
        Dim piva = Controllo(Of TextBox)(configurazioni, "PIva")
        Assert.Equal({"01234567897", "False"}, {piva.Text, piva.Enabled.ToString})
        For Each campo In {"RagioneSociale:Ditta Prova", "Indirizzo:Via Roma 1", "Cap:00100", "Comune:Roma", "Provincia:RM"}
            Controllo(Of TextBox)(configurazioni, campo.Split(":"c)(0)).Text = campo.Split(":"c)(1)
        Next
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(configurazioni, "SalvaConfigurazione").PerformClick()))
        Assert.Equal("Ditta Prova 01234567897", EseguiMySql("SELECT CONCAT(RagioneSociale, ' ', PIva) FROM TabellaConfigurazioni", m_Nome & "_dati"))
    End Sub

End Class
