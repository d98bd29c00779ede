' AggiornaSituazioneLocaleFE as BelneNix starts it (FunzioniGenerali.25.vb, EseguiAggiornamentoFESuDBLocale):
' FE-BelneNix.ini written with BelneNix's keys, then "AggiornaSituazioneLocaleFE.exe 1". The exe runs from an
' install folder of the test (links to bin/) whose config points the services at the e-invoicing stand-in
' (stubs/FEHub), started with the test's own store; MySQL is a database of the test on the local MariaDB.
' DBFE.mdb is read back through the program's own Jet stand-in.
Imports System.Data.Common
Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports AggiornaSituazioneLocaleFE.com.welretec
Imports MySql.Data.MySqlClient

''' <summary>
''' xUnit builds a new instance for each Fact, so the constructor and Dispose give every test its
''' own temporary tree, hub process, port and MySQL database; the guid-based names keep runs from
''' sharing any of them.
''' </summary>
Public Class AggiornaFETests
    Implements IDisposable

    ' The credentials BelneNix writes for the test service (FunzioniGenerali.25.vb:511-512)
    Private Const Codice As String = "<CODICE_CLIENTE_TEST>"
    ''' <summary>
    ''' Also the default argument of Aggiorna, so a call without arguments writes the same password
    ''' that clienti.ini registers for the customer and that Invia sends.
    ''' </summary>
    Private Const Password As String = "<PASSWORD_CIFRATA_TEST>"
    Private Const MySqlServer As String = "Server=127.0.0.1;Port=3306;User Id=belnenix;Password=belnenix"

    ''' <summary>
    ''' Everything on disk lives under this root so that Dispose can remove it with one recursive
    ''' delete.
    ''' </summary>
    Private ReadOnly m_Radice As String = Path.Combine(Path.GetTempPath(), "aggiornafe-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly m_Home As String = Path.Combine(m_Radice, "home")
    Private ReadOnly m_Archivio As String = Path.Combine(m_Radice, "fehub")
    Private ReadOnly m_Installazione As String = Path.Combine(m_Radice, "bin")
    ''' <summary>
    ''' Only the first 12 hex digits of the guid are kept; the database actually created is this
    ''' name plus "_dati", the same name Aggiorna writes to the INI and Archivia connects to.
    ''' </summary>
    Private ReadOnly m_Database As String = "fe_" & Guid.NewGuid().ToString("N").Substring(0, 12)
    Private ReadOnly m_Url As String
    Private ReadOnly m_Servizio As Process

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(m_Home, ".config", "BelneNix"))
        Directory.CreateDirectory(m_Archivio)
        ' The customer section uses the code and password the test sends, plus the office code
        ' ABC1234, which Fattura also writes as CodiceDestinatario and the first test expects back
        ' in CodiceUfficio.
        File.WriteAllText(Path.Combine(m_Archivio, "clienti.ini"), "[" & Codice & "]" & vbLf & "Password=" & Password & vbLf & "CodiciUfficio=ABC1234" & vbLf)

        ' Binding to port 0 makes the system choose a free port. The listener is stopped at once
        ' so that fehub.py can bind that number.
        Dim libera As New TcpListener(IPAddress.Loopback, 0)
        libera.Start()
        Dim porta As Integer = CType(libera.LocalEndpoint, IPEndPoint).Port
        libera.Stop()
        m_Url = "http://127.0.0.1:" & porta
        ' The script is found beside the build folder, under its parent's stubs/FEHub. The paths
        ' are quoted so that folders with spaces still pass as one argument.
        Dim psi As New ProcessStartInfo("python3", """" & Path.Combine(CartellaInstallazione, "..", "stubs", "FEHub", "fehub.py") & """ --porta " & porta & " --cartella """ & m_Archivio & """")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        m_Servizio = Process.Start(psi)
        ' The loop polls for up to 20 seconds, sleeping 100 ms after each refused connection. Once
        ' Now passes the limit the exception filter no longer matches, so the SocketException
        ' escapes and the constructor fails. The empty Using block only checks that the port
        ' accepts a connection.
        Dim limite As Date = Now.AddSeconds(20)
        Do
            Try
                Using c As New TcpClient("127.0.0.1", porta)
                End Using
                Exit Do
            Catch ex As SocketException When Now < limite
                Threading.Thread.Sleep(100)
            End Try
        Loop

        ' The install folder: links to bin/, the exe itself (its config sits beside its real path) and a config
        ' whose service addresses are the stand-in's.
        Directory.CreateDirectory(m_Installazione)
        Dim exe As String = Path.Combine(CartellaInstallazione, "AggiornaSituazioneLocaleFE.exe")
        ' Files whose names start with the exe's name are left out, so
        ' AggiornaSituazioneLocaleFE.exe.config is not linked and a rewritten copy can be written
        ' in its place.
        Dim collegamenti = Directory.GetFiles(CartellaInstallazione).Where(Function(f) Not Path.GetFileName(f).StartsWith("AggiornaSituazioneLocaleFE.exe"))
        ' One ln -s call lists every target and ends with the destination folder. This needs a
        ' Unix ln on the PATH, and the test waits for it before copying the exe.
        Using ln As Process = Process.Start(New ProcessStartInfo("ln", "-s " & String.Join(" ", collegamenti.Select(Function(f) """" & f & """")) & " """ & m_Installazione & """") With {.UseShellExecute = False})
            ln.WaitForExit()
        End Using
        File.Copy(exe, Path.Combine(m_Installazione, "AggiornaSituazioneLocaleFE.exe"))
        File.WriteAllText(Path.Combine(m_Installazione, "AggiornaSituazioneLocaleFE.exe.config"),
                          Regex.Replace(File.ReadAllText(exe & ".config"), "<value>https?://[^/<]+", "<value>" & m_Url))

        Using cn As New MySqlConnection(MySqlServer)
            cn.Open()
            ' One command runs two statements: it creates the _dati database and a table with only
            ' Indice, IdSdi and Stato. That is enough for Archivia to mark a received invoice as
            ' archived.
            Using cmd As New MySqlCommand("CREATE DATABASE " & m_Database & "_dati; CREATE TABLE " & m_Database & "_dati.TabellaFattureElettroniche (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, IdSdi TEXT, Stato TEXT, PRIMARY KEY (Indice))", cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The hub process is killed only if it is still running. The database is dropped with IF
    ''' EXISTS and the whole root is deleted, which includes the home holding DBFE.mdb and
    ''' FE-BelneNix.ini.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not m_Servizio.HasExited Then m_Servizio.Kill()
        m_Servizio.Dispose()
        Using cn As New MySqlConnection(MySqlServer)
            cn.Open()
            Using cmd As New MySqlCommand("DROP DATABASE IF EXISTS " & m_Database & "_dati", cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Directory.Delete(m_Radice, True)
    End Sub

    ''' <summary>
    ''' Joins the hub's folder, the customer code and any subfolders. For example,
    ''' CartellaCliente("esiti", "x.xml") gives m_Archivio/&lt;Codice&gt;/esiti/x.xml.
    ''' </summary>
    Private ReadOnly Property CartellaCliente(ByVal ParamArray parti() As String) As String
        Get
            Return Path.Combine({m_Archivio, Codice}.Concat(parti).ToArray())
        End Get
    End Property

    ''' <summary>
    ''' The file sits under the test's own home, which Aggiorna passes as HOME. Each run writes it
    ''' first and reads it back afterwards.
    ''' </summary>
    Private ReadOnly Property FileIni As String
        Get
            Return Path.Combine(m_Home, ".config", "BelneNix", "FE-BelneNix.ini")
        End Get
    End Property

    ''' <summary>
    ''' Builds a minimal FatturaPA document by concatenating the values as given, so they must not
    ''' hold '&lt;' or '&amp;'; the apostrophe in "Fornitore L'Emporio Srl" needs no escaping. The
    ''' date is written as yyyy-MM-dd, and the buyer's VAT number is repeated as CodiceFiscale.
    ''' </summary>
    Private Shared Function Fattura(ByVal progressivo As String, ByVal numero As String, ByVal data As Date, ByVal tipo As String,
                                   ByVal pivaCedente As String, ByVal cedente As String, ByVal pivaCessionario As String, ByVal cessionario As String) As String
        Return "<?xml version=""1.0"" encoding=""UTF-8""?><p:FatturaElettronica versione=""FPR12"" xmlns:p=""http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2"">" &
            "<FatturaElettronicaHeader><DatiTrasmissione><ProgressivoInvio>" & progressivo & "</ProgressivoInvio><FormatoTrasmissione>FPR12</FormatoTrasmissione><CodiceDestinatario>ABC1234</CodiceDestinatario></DatiTrasmissione>" &
            "<CedentePrestatore><DatiAnagrafici><IdFiscaleIVA><IdPaese>IT</IdPaese><IdCodice>" & pivaCedente & "</IdCodice></IdFiscaleIVA><Anagrafica><Denominazione>" & cedente & "</Denominazione></Anagrafica></DatiAnagrafici></CedentePrestatore>" &
            "<CessionarioCommittente><DatiAnagrafici><IdFiscaleIVA><IdPaese>IT</IdPaese><IdCodice>" & pivaCessionario & "</IdCodice></IdFiscaleIVA><CodiceFiscale>" & pivaCessionario & "</CodiceFiscale><Anagrafica><Denominazione>" & cessionario & "</Denominazione></Anagrafica></DatiAnagrafici></CessionarioCommittente>" &
            "</FatturaElettronicaHeader><FatturaElettronicaBody><DatiGenerali><DatiGeneraliDocumento><TipoDocumento>" & tipo & "</TipoDocumento><Data>" & Format(data, "yyyy-MM-dd") & "</Data><Numero>" & numero & "</Numero></DatiGeneraliDocumento></DatiGenerali></FatturaElettronicaBody></p:FatturaElettronica>"
    End Function

    ''' <summary>Sends an invoice through the hub as BelneNix does (zip name, upload, send); returns its SdI id.</summary>
    Private Function Invia(ByVal nomeFile As String, ByVal xml As String) As Long
        Dim hub As New testfe.LanvaNix_Hub()
        hub.Url = m_Url & "/lanvanix_hub.asmx"
        Dim pw() As Byte = Text.Encoding.ASCII.GetBytes(Password)
        ' The hub names the zip first. The invoice is then zipped in memory under its own file
        ' name and uploaded under the hub's name.
        Dim nomeZip As String = hub.GetNomeFileZipFatturaPA(Codice, pw)
        Dim zip As New MemoryStream()
        ' leaveOpen True keeps the MemoryStream usable after the archive is disposed. Disposing
        ' the archive writes the zip's central directory, so zip.ToArray() must come after this
        ' block.
        Using z As New Compression.ZipArchive(zip, Compression.ZipArchiveMode.Create, True)
            Using w As New StreamWriter(z.CreateEntry(nomeFile).Open())
                w.Write(xml)
            End Using
        End Using
        ' The upload's return value must end with the zip name the hub gave out.
        Assert.EndsWith(nomeZip, hub.UploadFileFatturaPA(Codice, pw, nomeZip, zip.ToArray(), 0))
        Dim auth As New testfe.Auth With {.CustomerCode = Codice, .Password = pw}
        Dim invio As New testfe.SendInvoice With {.Filename = nomeZip, .ToSign = True, .paramInfo = New testfe.Info With {.Application = "BelneNix"}, .paramEmail = New testfe.SendEmail}
        Dim risposta = hub.SendElectronicInvoice(auth, invio)
        Assert.Equal(testfe.ResultCode.Success, risposta.ResultCode)
        ' This id is what the notifications written by Notifica and the hub's inviate/<id>.json
        ' record refer to.
        Return risposta.IdSdi.Value
    End Function

    ''' <summary>An SdI notification (RicevutaConsegna, NotificaScarto, ...) for a sent invoice.</summary>
    Private Sub Notifica(ByVal nomeFile As String, ByVal tipo As String, ByVal idSdi As Long)
        Directory.CreateDirectory(CartellaCliente("esiti"))
        ' The root element is named after tipo in the SdI messages namespace. For example,
        ' "NotificaScarto" gives <types:NotificaScarto
        ' ...><IdentificativoSdI>id</IdentificativoSdI>.
        File.WriteAllText(CartellaCliente("esiti", nomeFile), "<?xml version=""1.0"" encoding=""UTF-8""?><types:" & tipo & " xmlns:types=""http://www.fatturapa.gov.it/sdi/messaggi/v1.0"" versione=""1.0""><IdentificativoSdI>" & idSdi & "</IdentificativoSdI></types:" & tipo & ">")
    End Sub

    Private Sub Ricevi(ByVal nomeFile As String, ByVal xml As String)
        Directory.CreateDirectory(CartellaCliente("ricevute"))
        ' A received invoice is a plain XML file in the customer's ricevute folder.
        File.WriteAllText(CartellaCliente("ricevute", nomeFile), xml)
    End Sub

    ''' <summary>Writes FE-BelneNix.ini as BelneNix does, starts the exe with "1" and waits for its end; returns the INI keys.</summary>
    Private Function Aggiorna(Optional ByVal password As String = Password) As Dictionary(Of String, String)
        ' The password parameter is written here, not the constant, so the wrong-credentials test
        ' can pass another value. StatoAggiornamento starts empty, and TipoDatabase "MySql Locale"
        ' comes with the local server fields while the cloud ones stay blank.
        File.WriteAllText(FileIni, "[Parametri]" & vbCrLf & "CodiceClientezalvoVo=" & Codice & vbCrLf & "PasswordCifratazalvoVo=" & password & vbCrLf &
            "StatoAggiornamento=" & vbCrLf & "TipoDatabase=MySql Locale" & vbCrLf & "IPCloud=" & vbCrLf & "NomeDatabaseCloud=" & vbCrLf & "PortaCloud=3306" & vbCrLf &
            "UtenteCloud=" & vbCrLf & "PasswordCloud=" & vbCrLf & "IPMySqlLocale=127.0.0.1" & vbCrLf & "NomeDatabaseMySqlLocale=" & m_Database & "_dati" & vbCrLf &
            "PortaMySqlLocale=3306" & vbCrLf & "UtenteMySqlLocale=belnenix" & vbCrLf & "PasswordMySqlLocale=belnenix" & vbCrLf)
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(m_Installazione, "AggiornaSituazioneLocaleFE.exe") & """ 1")
        psi.UseShellExecute = False
        psi.WorkingDirectory = m_Installazione
        ' With XDG_CONFIG_HOME removed, .NET on Unix resolves the application-data folder to
        ' $HOME/.config. That is where FileIni and DBFE.mdb sit.
        psi.EnvironmentVariables("HOME") = m_Home
        psi.EnvironmentVariables.Remove("XDG_CONFIG_HOME")
        ' MONO_IOMAP=all lets Mono accept backslashes and case-mismatched paths. LANG it_IT gives
        ' Italian formatting, for example the dd/MM/yyyy dates the tests expect in Risultati.
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("LANG") = "it_IT.UTF-8"
        Using p As Process = Process.Start(psi)
            ' The run gets 120 seconds; after that the process is killed and the test fails with a
            ' TimeoutException.
            If Not p.WaitForExit(120000) Then
                p.Kill()
                Throw New TimeoutException("AggiornaSituazioneLocaleFE.exe non è terminato")
            End If
        End Using
        ' Only lines containing '=' are kept, split at the first '=', so "[Parametri]" is skipped
        ' and "StatoAggiornamento=Eseguito" gives the key StatoAggiornamento with the value
        ' Eseguito. A key with nothing after '=' maps to "", and a repeated key makes ToDictionary
        ' throw.
        Return File.ReadAllLines(FileIni).Where(Function(r) r.Contains("=")).ToDictionary(Function(r) r.Substring(0, r.IndexOf("="c)), Function(r) r.Substring(r.IndexOf("="c) + 1))
    End Function

    ''' <summary>Rows of a DBFE.mdb table, read through the Jet stand-in the program is built with.</summary>
    Private Function Righe(ByVal sql As String) As DataTable
        ' The OleDbConnection type is looked up by name in the program's own assembly and created
        ' by reflection. The test therefore reads the database with the same implementation the
        ' exe wrote it with.
        Dim tipo As Type = GetType(AggiornaSituazioneLocaleFE.Form1).Assembly.GetType("System.Data.OleDb.OleDbConnection")
        Using cn As DbConnection = CType(Activator.CreateInstance(tipo), DbConnection)
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(m_Home, ".config", "BelneNix", "DBFE.mdb") & ";Jet OLEDB:Database Password=ARCHIVE_PASSWORD_PLACEHOLDER"
            cn.Open()
            Using cmd As DbCommand = cn.CreateCommand()
                cmd.CommandText = sql
                ' DataTable.Load reads every row before the reader and the connection are closed,
                ' so the returned table outlives them.
                Dim tabella As New DataTable()
                Using r = cmd.ExecuteReader()
                    tabella.Load(r)
                End Using
                Return tabella
            End Using
        End Using
    End Function

    Private Function Risultati() As String()
        ' Messages come back in the order they were inserted (by Indice). For example, a count
        ' line is followed by the supplier's name.
        Return Righe("SELECT Descrizione FROM TabellaRisultati ORDER BY Indice").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Descrizione"))).ToArray()
    End Function

    Private Sub Archivia(ByVal idSdi As Long)
        Using cn As New MySqlConnection(MySqlServer & ";Database=" & m_Database & "_dati")
            cn.Open()
            ' Marks the invoice as archived in BelneNix's MySQL table. The second run is expected
            ' to copy 'Archiviato' into TabellaFERicevute's Stato.
            Using cmd As New MySqlCommand("INSERT INTO TabellaFattureElettroniche (IdSdi, Stato) VALUES ('" & idSdi & "', 'Archiviato')", cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ScaricaInviateConEsitoRicevuteENotificheComeLAvviaBelneNix()
        ' Today is read once, so every expected date matches the invoices even if the run crosses
        ' midnight.
        Dim oggi As Date = Today
        ' Two sent invoices and one received one. Only the first gets a delivery receipt, and the
        ' second is a TD04.
        Dim id1 As Long = Invia("IT01234567890_00001.xml", Fattura("00001", "12/2024", oggi.AddDays(-3), "TD01", "01234567890", "Ditta Prova Srl", "09876543210", "Cliente Uno Spa"))
        Dim id2 As Long = Invia("IT01234567890_00002.xml", Fattura("00002", "13/2024", oggi.AddDays(-2), "TD04", "01234567890", "Ditta Prova Srl", "07777777777", "Cliente Due Srl"))
        Notifica("IT01234567890_00001_RC_001.xml", "RicevutaConsegna", id1)
        Ricevi("IT05555555555_0000A.xml", Fattura("0000A", "A-7", oggi.AddDays(-5), "TD01", "05555555555", "Fornitore L'Emporio Srl", "01234567890", "Ditta Prova Srl"))

        Dim ini = Aggiorna()

        Assert.Equal("Eseguito", ini("StatoAggiornamento"))
        ' After a successful run the credentials are expected to be blanked in the INI.
        Assert.Equal("", ini("CodiceClientezalvoVo"))
        Assert.Equal("", ini("PasswordCifratazalvoVo"))
        Dim inviate = Righe("SELECT * FROM TabellaFEInviate ORDER BY IdSdi")
        Assert.Equal(2, inviate.Rows.Count)
        Dim prima = inviate.Rows(0)
        ' Twelve columns are compared as strings, so IdSdi is checked against the id's text.
        Assert.Equal({Codice, CStr(id1), "00001", "09876543210", "12/2024", "RC", "Ricevuta di consegna.", "IT01234567890_00001_RC_001.xml", "fattura", "FPR12", "IT01234567890_00001.xml", "Cliente Uno Spa"},
                     {prima("CodiceUtente2C"), prima("IdSdi"), prima("ProgressivoInvio"), prima("PartitaIva"), prima("NumeroDocumento"), prima("Esito"), prima("MessaggioEsito"), prima("IdEsito"), prima("TipoDocumento"), prima("FormatoTrasmissione"), prima("NomeFileOriginaleFatturaPA"), prima("AnagraficaDestinatario")}.Select(Function(v) CStr(v)).ToArray())
        Assert.Equal(oggi.AddDays(-3), CDate(prima("DataDocumento")))
        ' Without any notification the second invoice's Esito is NONE, and its TD04 type becomes
        ' "nota di credito".
        Assert.Equal({"NONE", "nota di credito"}, {CStr(inviate.Rows(1)("Esito")), CStr(inviate.Rows(1)("TipoDocumento"))})
        Dim ricevute = Righe("SELECT * FROM TabellaFERicevute")
        Assert.Equal(1, ricevute.Rows.Count)
        Dim r = ricevute.Rows(0)
        Assert.Equal({"05555555555", "Fornitore L'Emporio Srl", "A-7", "fattura", "FPR12", "ABC1234", "IT05555555555_0000A.xml", ""},
                     {r("PartitaIva"), r("RagioneSociale"), r("NumeroDocumento"), r("TipoDocumento"), r("Formato"), r("CodiceUfficio"), r("NomeFile"), r("Stato")}.Select(Function(v) CStr(v)).ToArray())
        ' One new received invoice gives a count line followed by its supplier's name.
        Assert.Equal({"1 Nuove fatture elettroniche ...", "Fornitore L'Emporio Srl"}, Risultati())
    End Sub

    <Fact>
    Public Sub LaSecondaEsecuzioneAggiornaGliEsitiSenzaDuplicare()
        Dim oggi As Date = Today
        Invia("IT01234567890_00001.xml", Fattura("00001", "12/2024", oggi.AddDays(-3), "TD01", "01234567890", "Ditta Prova Srl", "09876543210", "Cliente Uno Spa"))
        Dim id2 As Long = Invia("IT01234567890_00002.xml", Fattura("00002", "13/2024", oggi.AddDays(-2), "TD01", "01234567890", "Ditta Prova Srl", "07777777777", "Cliente Due Srl"))
        Ricevi("IT05555555555_0000A.xml", Fattura("0000A", "A-7", oggi.AddDays(-5), "TD01", "05555555555", "Fornitore L'Emporio Srl", "01234567890", "Ditta Prova Srl"))
        Assert.Equal("Eseguito", Aggiorna()("StatoAggiornamento"))

        ' Meanwhile SdI rejects the second invoice and the user archives the received one in BelneNix.
        Notifica("IT01234567890_00002_NS_001.xml", "NotificaScarto", id2)
        ' The IdSdi the first run stored for the received invoice is the one archived in MySQL.
        Archivia(CLng(Righe("SELECT IdSdi FROM TabellaFERicevute").Rows(0)("IdSdi")))
        Assert.Equal("Eseguito", Aggiorna()("StatoAggiornamento"))

        Dim inviate = Righe("SELECT IdSdi, Esito, MessaggioEsito FROM TabellaFEInviate ORDER BY IdSdi")
        ' Still exactly two rows, so the second run updated the existing rows instead of adding
        ' new ones. The rejected invoice now has Esito NS.
        Assert.Equal({"NONE", "NS"}, inviate.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("Esito"))).ToArray())
        Assert.Equal("Notifica di scarto.", CStr(inviate.Rows(1)("MessaggioEsito")))
        Dim ricevute = Righe("SELECT Stato FROM TabellaFERicevute")
        Assert.Equal(1, ricevute.Rows.Count)
        Assert.Equal("Archiviato", CStr(ricevute.Rows(0)("Stato")))
        ' The message names the rejected invoice by number and by document date, not by
        ' notification date.
        Assert.Equal({"1 Notifiche di Scarto in Sospeso ...", "N° 13/2024 del " & oggi.AddDays(-2).ToString("dd/MM/yyyy")}, Risultati())
    End Sub

    <Fact>
    Public Sub UnaFatturaSenzaEsitoDaPiuDi30GiorniVieneSegnalata()
        Dim id1 As Long = Invia("IT01234567890_00001.xml", Fattura("00001", "7/2024", Today.AddDays(-45), "TD01", "01234567890", "Ditta Prova Srl", "09876543210", "Cliente Uno Spa"))
        ' The invoice reached SdI 40 days ago (the date the service keeps for it).
        Dim record As String = CartellaCliente("inviate", id1 & ".json")
        ' The hub's JSON record for the invoice has its DataRicezioneSdi value replaced. The
        ' pattern expects exactly one space after the colon, and the new value is written as
        ' yyyy-MM-ddTHH:mm:ss.
        File.WriteAllText(record, Regex.Replace(File.ReadAllText(record), """DataRicezioneSdi"": ""[^""]*""", """DataRicezioneSdi"": """ & Format(Now.AddDays(-40), "yyyy-MM-ddTHH:mm:ss") & """"))

        Assert.Equal("Eseguito", Aggiorna()("StatoAggiornamento"))

        ' The warning names the document date, 45 days back, not the 40-day receipt date that
        ' triggers it.
        Assert.Equal({"Attesa di Esito da più di 30gg", "N° 7/2024 del " & Today.AddDays(-45).ToString("dd/MM/yyyy")}, Risultati())
    End Sub

    <Fact>
    Public Sub ConCredenzialiErrateSiFermaLasciandoLoStatoInCorso()
        Invia("IT01234567890_00001.xml", Fattura("00001", "12/2024", Today, "TD01", "01234567890", "Ditta Prova Srl", "09876543210", "Cliente Uno Spa"))

        ' With a wrong password the state is expected to stay InCorso, the customer code to stay
        ' in the INI, and no sent invoice to be stored.
        Dim ini = Aggiorna("password-sbagliata")

        Assert.Equal("InCorso", ini("StatoAggiornamento"))
        Assert.Equal(Codice, ini("CodiceClientezalvoVo"))
        Assert.Equal(0, Righe("SELECT * FROM TabellaFEInviate").Rows.Count)
    End Sub

End Class
