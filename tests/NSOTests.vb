' NSO as BelneNix starts it: the credentials in %APPDATA%\BelneNix\FE-BelneNix.ini [ParametriNSO], then
' "NSO.exe 1". The NSO service is the stand-in of stubs/NSOService, started on a free port over the
' orders this test writes in its own folder; NSO.exe runs from a copy of its install files whose
' NSO.exe.config points URLWebService at it. DBNSO.mdb (an SQLite file under the Jet stand-in) is read
' back with Mono.Data.Sqlite.
Imports System.Diagnostics
Imports System.Text
Imports Mono.Data.Sqlite

''' <summary>
''' Each test has its own folder holding the service's order store, a fake home directory with the
''' BelneNix configuration, and a copy of NSO's install files. The Python service process lives for
''' the whole test and Dispose kills it.
''' </summary>
Public Class NSOTests
    Implements IDisposable

    Private ReadOnly m_Cartella As String = Path.Combine(Path.GetTempPath(), "nso-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly m_Servizio As Process

    Private Const Cliente As String = "C2C-000123"
    ''' <summary>
    ''' clienti.json maps Cliente to this password. The tests write it, or another value, into the
    ''' ini as the password NSO sends.
    ''' </summary>
    Private Const Password As String = "cGFzc3dvcmQ="

    Public Sub New()
        ' Creating Temp also creates the BelneNix folder where FE-BelneNix.ini and DBNSO.mdb live
        ' for the run.
        Directory.CreateDirectory(AppDataNSO("Temp"))
        Directory.CreateDirectory(Path.Combine(m_Cartella, "ordini"))
        File.WriteAllText(Path.Combine(m_Cartella, "ordini", "clienti.json"), "{""" & Cliente & """: """ & Password & """}")
        ' A1 has one attachment and no outcome; B2 has no attachment and one outcome. That is why
        ' the first test expects exactly one row in each of those tables.
        ScriviOrdine("A1", "2024-03-15", "Ordine A1", "{""Id"": ""A1-1"", ""FileName"": ""Capitolato.pdf""}", Nothing)
        ScriviOrdine("B2", "2024-05-20", "Ordine B2", "", "{""OutcomeTypeCode"": ""AP"", ""OutcomeTypeRoot"": ""OrderResponse"", ""OutcomeDescription"": ""Accettato"", ""OutcomeDocument"": {""FileName"": ""Risposta.xml""}}")

        ' Port 0 lets the service pick a free port, which it reports on its first output line. The
        ' script path is taken relative to the install folder's parent.
        Dim psi As New ProcessStartInfo("python3", """" & Path.Combine(CartellaInstallazione, "..", "stubs", "NSOService", "nso_service.py") & """ --porta 0 --cartella """ & Path.Combine(m_Cartella, "ordini") & """")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        m_Servizio = Process.Start(psi)
        ' Standard error is drained asynchronously so a full pipe cannot block the service.
        ' Standard output is read only for the announcement line.
        m_Servizio.BeginErrorReadLine()
        Dim riga As String = m_Servizio.StandardOutput.ReadLine()   ' NSO in ascolto su http://127.0.0.1:<porta>
        Dim url As String = riga.Substring(riga.IndexOf("http://"))

        ' The install files NSO.exe needs, with its setting pointing at the service
        Directory.CreateDirectory(Path.Combine(m_Cartella, "bin"))
        For Each nome In {"NSO.exe", "Newtonsoft.Json.dll", "Mono.Data.Sqlite.dll", "libkernel32.so", "Parametri.ini"}
            File.Copy(Path.Combine(CartellaInstallazione, nome), Path.Combine(m_Cartella, "bin", nome))
        Next
        File.WriteAllText(Path.Combine(m_Cartella, "bin", "NSO.exe.config"),
            Text.RegularExpressions.Regex.Replace(File.ReadAllText(Path.Combine(CartellaInstallazione, "NSO.exe.config")),
                                                    "(""URLWebService""[^>]*>\s*<value>)[^<]*", "${1}" & url))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The service is killed only if it is still running, then the whole folder, including the
        ' fake home, is deleted.
        If Not m_Servizio.HasExited Then m_Servizio.Kill()
        m_Servizio.Dispose()
        Directory.Delete(m_Cartella, True)
    End Sub

    Private Function AppDataNSO(ByVal nome As String) As String
        ' The path is where Mono puts ApplicationData when HOME points at m_Cartella\home and
        ' XDG_CONFIG_HOME is unset.
        Return Path.Combine(m_Cartella, "home", ".config", "BelneNix", nome)
    End Function

    ''' <summary>An order of the service's store: ordine.json, its document, its attachment and outcome files.</summary>
    Private Sub ScriviOrdine(ByVal id As String, ByVal data As String, ByVal documento As String, ByVal allegato As String, ByVal esito As String)
        ' Each order lives in ordini\<client>\<id>. Capitolato.pdf and Risposta.xml are written
        ' for every order, but only those named in ordine.json count.
        Dim cartella As String = Path.Combine(m_Cartella, "ordini", Cliente, id)
        Directory.CreateDirectory(cartella)
        File.WriteAllText(Path.Combine(cartella, id & ".xml"), "<Order>" & documento & "</Order>")
        File.WriteAllText(Path.Combine(cartella, "Capitolato.pdf"), "%PDF capitolato " & id)
        File.WriteAllText(Path.Combine(cartella, "Risposta.xml"), "<OrderResponse>" & id & "</OrderResponse>")
        ' allegato is raw JSON placed inside the Attachments array, so an empty string gives an
        ' empty array. A Nothing esito leaves out the Outcome key entirely.
        File.WriteAllText(Path.Combine(cartella, "ordine.json"),
            "{""Id"": """ & id & """, ""IssueDate"": """ & data & """, ""EndValidityPeriod"": ""2024-12-31"", ""BuyerName"": ""Acquirente " & id & """," &
            """BuyerVatID"": ""IT01234567890"", ""TaxAmount"": 22.55, ""PayableAmount"": 125.05, ""DateReceive"": """ & data & " 10:20:30""," &
            """OrderDetail"": {""OriginatorDocumentReferenceID"": ""RIF-" & id & """, ""ContractID"": ""CIG-" & id & """}, ""IssuerOrderId"": ""N-" & id & """," &
            """Status"": {""StatusCode"": 1, ""StatusDescription"": ""Ricevuto""}, ""Attachments"": [" & allegato & "]," &
            """Document"": {""FileName"": """ & id & ".xml""}" & If(esito Is Nothing, "", ", ""Outcome"": " & esito) & "}")
    End Sub

    ''' <summary>What BelneNix does (F_PrimoAvvio.13.vb): the credentials in FE-BelneNix.ini, then NSO.exe 1.</summary>
    Private Sub AvviaComeBelneNix(ByVal password As String, Optional ByVal altreChiavi As String = "")
        ' The ini is rewritten on every start. altreChiavi is appended as is, so each extra key
        ' must end with its own vbCrLf.
        File.WriteAllText(AppDataNSO("FE-BelneNix.ini"), "[ParametriNSO]" & vbCrLf & "CodiceClientezalvoVo=" & Cliente & vbCrLf &
                           "PasswordCifratazalvoVo=" & password & vbCrLf & altreChiavi)
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(m_Cartella, "bin", "NSO.exe") & """ 1")
        psi.UseShellExecute = False
        ' HOME redirects ApplicationData into the test folder. XDG_CONFIG_HOME is removed because
        ' it would take precedence. MONO_IOMAP makes Windows-style paths resolve. The Italian
        ' locale governs how NSO parses and writes dates.
        psi.EnvironmentVariables("HOME") = Path.Combine(m_Cartella, "home")
        psi.EnvironmentVariables.Remove("XDG_CONFIG_HOME")
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("LANG") = "it_IT.UTF-8"
        Using p As Process = Process.Start(psi)
            ' After two minutes the process is killed, and the exit code assertion then fails.
            If Not p.WaitForExit(120000) Then p.Kill()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    Private Function Ini() As String
        Return File.ReadAllText(AppDataNSO("FE-BelneNix.ini"))
    End Function

    Private Function Righe(ByVal sql As String) As List(Of Object())
        Dim elenco As New List(Of Object())
        ' DBNSO.mdb is opened as the SQLite file it is. Each row becomes an object array in the
        ' SELECT's column order.
        Using c As New SqliteConnection("Data Source=" & AppDataNSO("DBNSO.mdb")), k As New SqliteCommand(sql, c)
            c.Open()
            Using r = k.ExecuteReader()
                While r.Read()
                    ' The array has FieldCount elements, since VB declares it by its last index.
                    Dim valori(r.FieldCount - 1) As Object
                    r.GetValues(valori)
                    elenco.Add(valori)
                End While
            End Using
        End Using
        Return elenco
    End Function

    <Fact>
    Public Sub ScaricaOrdiniDocumentiAllegatiEdEsitiSenzaDoppioni()
        AvviaComeBelneNix(Password)

        Dim ordini = Righe("SELECT CodiceUtente2C, Id, DataOrdine, MittenteAcquirente, NomeFileDocumento, FileDocumento, ImportoIVA, TotaleDocumento, DataRicezione, ContractID, IDDocumento, Stato FROM TabellaOrdiniRicevuti ORDER BY Id")
        Assert.Equal(2, ordini.Count)
        Assert.Equal({Cliente, "A1", New Date(2024, 3, 15), "Acquirente A1", "A1.xml"}, ordini(0).Take(5))
        Assert.Equal("<Order>Ordine A1</Order>", Encoding.UTF8.GetString(CType(ordini(0)(5), Byte())))
        ' The amounts go through CDbl, so the check does not depend on the numeric type read back.
        Assert.Equal({22.55, 125.05}, ordini(0).Skip(6).Take(2).Select(Function(v) CDbl(v)))
        Assert.Equal({New Date(2024, 3, 15, 10, 20, 30), "CIG-A1", "N-A1", "Ricevuto"}, ordini(0).Skip(8))
        Assert.Equal("B2", ordini(1)(1))
        Dim allegati = Righe("SELECT IdOrdine, NomeFileDocumento, FileDocumento FROM TabellaAllegati")
        Assert.Equal(1, allegati.Count)
        Assert.Equal({"A1", "Capitolato.pdf"}, allegati(0).Take(2))
        Assert.Equal("%PDF capitolato A1", Encoding.UTF8.GetString(CType(allegati(0)(2), Byte())))
        Dim esiti = Righe("SELECT IdOrdine, CodiceEsito, TipoEsito, DescrizioneEsito, NomeFileEsito, FileEsito FROM TabellaEsiti")
        Assert.Equal(1, esiti.Count)
        Assert.Equal({"B2", "AP", "OrderResponse", "Accettato", "Risposta.xml"}, esiti(0).Take(5))
        Assert.Equal("<OrderResponse>B2</OrderResponse>", Encoding.UTF8.GetString(CType(esiti(0)(5), Byte())))
        ' After a successful download the ini reports Eseguito and the password key is left empty.
        Assert.Contains("StatoAggiornamento=Eseguito", Ini())
        Assert.Contains("PasswordCifratazalvoVo=" & vbCrLf, Ini())

        ' Next start of BelneNix: one more order on the service; only that one is added
        ScriviOrdine("C3", "2024-06-01", "Ordine C3", "", Nothing)
        ' The second run adds only C3. The attachment and outcome counts stay at one, so the
        ' earlier orders are neither duplicated nor reprocessed.
        AvviaComeBelneNix(Password)
        Assert.Equal({"A1", "B2", "C3"}, Righe("SELECT Id FROM TabellaOrdiniRicevuti ORDER BY Id").Select(Function(r) r(0)))
        Assert.Equal(1, Righe("SELECT Indice FROM TabellaAllegati").Count)
        Assert.Equal(1, Righe("SELECT Indice FROM TabellaEsiti").Count)
    End Sub

    <Fact>
    Public Sub ScaricaSoloGliOrdiniEmessiTraDalEAl()
        ' B2's issue date equals the Al value and is kept, so the upper bound is inclusive. A1's
        ' falls before Dal and is skipped.
        AvviaComeBelneNix(Password, "Dal=01/04/2024" & vbCrLf & "Al=20/05/2024" & vbCrLf)
        Assert.Equal({"B2"}, Righe("SELECT Id FROM TabellaOrdiniRicevuti").Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub PasswordServizioErrataNonScaricaNienteETieneLeCredenziali()
        AvviaComeBelneNix("sbagliata")
        ' With a refused password nothing is stored, the status holds the service's reason, and
        ' the password key stays in the ini, unlike after a successful run.
        Assert.Empty(Righe("SELECT Indice FROM TabellaOrdiniRicevuti"))
        ' ResultCode 2: the service's reason is what BelneNix's wait window shows
        Assert.Contains("StatoAggiornamento=Codice cliente o password servizio non validi" & vbCrLf, Ini())
        Assert.Contains("PasswordCifratazalvoVo=sbagliata", Ini())
    End Sub

End Class
