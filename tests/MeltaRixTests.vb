' MeltaRix, the migration tool, with its form in this process (the test is the user at the keyboard).
' The vendor's servers of My.Settings point at this machine. The account check asks the vendor's
' licence server (SQL Server, DBUtenti), which can't be had here and so refuses: the migration begins
' behind it, with the globals that check sets for an account and the steps Importa_Click runs after it.
' The Access archive is made through the Jet stand-in linked into MeltaRix.exe (an SQLite file); the
' destination is the local MariaDB, user belnenix/belnenix of setup.sh, in databases the test drops.
Imports System.Data.Common
Imports System.Reflection
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient

''' <summary>
''' Each test gets a new instance, so every test has its own temporary folder, its own database name
''' prefix and a freshly shown form. Dispose undoes all three.
''' </summary>
Public Class MeltaRixTests
    Implements IDisposable

    ''' <summary>
    ''' The same text is the MariaDB user name and its password in every connection string. The
    ''' migration test also types it into the form's Password box.
    ''' </summary>
    Private Const Utente As String = "belnenix"
    ''' <summary>
    ''' The GUID makes the folder unique per test instance, so archives and attachment folders of
    ''' different tests never collide. Dispose deletes it recursively.
    ''' </summary>
    Private ReadOnly m_Cartella As String = Path.Combine(Path.GetTempPath(), "meltarix-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' "meltarix" plus the first 8 hex characters of a GUID gives an unquoted identifier that is
    ''' valid in MariaDB. The suffixes _dati and _file make the two database names the migration
    ''' test creates and Dispose drops.
    ''' </summary>
    Private ReadOnly m_Nome As String = "meltarix" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly m_Form As MeltaRix.MeltaRix

    Public Sub New()
        Directory.CreateDirectory(m_Cartella)
        ' The settings' Default instance is reached by reflection on the program's own assembly.
        ' The four server addresses are overwritten before the form is constructed, so anything
        ' the form reads from them when it is created already sees 127.0.0.1.
        Dim impostazioni = CType(GetType(MeltaRix.MeltaRix).Assembly.GetType("MeltaRix.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.SettingsBase)
        For Each nome In {"IPServerPrincipaleSQL", "IPServerMySQL", "IPServerMySQLGestioneInterventi", "IPServerFTP"}
            impostazioni(nome) = "127.0.0.1"
        Next
        m_Form = New MeltaRix.MeltaRix()
        ' Show followed by DoEvents lets the form's load handling and pending messages run before
        ' any test inspects or clicks controls.
        m_Form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Form.Dispose()
        ' IF EXISTS keeps Dispose from failing for the tests that never create the two databases.
        EseguiMySql("DROP DATABASE IF EXISTS " & m_Nome & "_dati; DROP DATABASE IF EXISTS " & m_Nome & "_file;")
        Directory.Delete(m_Cartella, True)
    End Sub

    Private Function Controllo(Of T As Control)(ByVal nome As String) As T
        ' searchAllChildren True finds controls nested inside group boxes. Index 0 throws if no
        ' control has that name, which makes a renamed control fail the test at once.
        Return CType(m_Form.Controls.Find(nome, True)(0), T)
    End Function

    Private Function Campo(ByVal nome As String) As Object
        ' Reads a private instance field of the form. An unknown name makes GetField return
        ' Nothing, so the GetValue call then throws.
        Return GetType(MeltaRix.MeltaRix).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m_Form)
    End Function

    Private Sub Imposta(ByVal nome As String, ByVal valore As Object)
        ' Writes a private field. The migration test uses it to give the form the state the
        ' unreachable account check would otherwise set.
        GetType(MeltaRix.MeltaRix).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(m_Form, valore)
    End Sub

    ''' <summary>A statement on the archive, through the form's source connection as the form last set it.</summary>
    Private Sub EseguiSuArchivio(ByVal sql As String)
        ' Whatever connection string the form last assigned is reused, so this only targets the
        ' test archive after a form step has pointed the connection at it. The connection must be
        ' closed on entry, and it is closed again afterwards.
        Dim origine = CType(Campo("ConnessioneDBOrigine"), DbConnection)
        origine.Open()
        Using comando = origine.CreateCommand()
            comando.CommandText = sql
            comando.ExecuteNonQuery()
        End Using
        origine.Close()
    End Sub

    Private Sub Sblocca()
        ' The text is the software password the form accepts. The first test shows that any other
        ' text leaves the groups disabled.
        Controllo(Of TextBox)("PasswordSoftware").Text = "PASSWORD_PLACEHOLDER"
        Controllo(Of Button)("Sblocca").PerformClick()
    End Sub

    Private Shared Function EseguiMySql(ByVal sql As String, Optional ByVal database As String = "") As Object
        ' With the default empty database, server-level statements such as CREATE and DROP
        ' DATABASE run with no current schema. ExecuteScalar returns the first column of the first
        ' row, so each query below selects a single value.
        Using c As New MySqlConnection("Server=127.0.0.1;Port=3306;User Id=" & Utente & ";Password=" & Utente & ";Database=" & database & ";")
            c.Open()
            Return New MySqlCommand(sql, c).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Runs the action, answering (closing) each message box the code opens; returns their texts.</summary>
    Private Shared Function Messaggi(ByVal azione As Action) As List(Of String)
        Dim testi As New List(Of String)
        ' This is a Windows Forms timer, so it ticks on the UI thread while the action is blocked
        ' inside a modal message box's own message loop. Every 200 ms it closes any box found,
        ' letting the action continue.
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ' The open forms are copied with ToList because closing a
                                       ' form changes Application.OpenForms during the loop.
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           Dim testo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           ' A form counts as a message box when it has a private
                                           ' msgbox_text field. Its text is recorded in the order
                                           ' the boxes appear, and an action that shows none
                                           ' returns an empty list.
                                           If testo IsNot Nothing Then testi.Add(CStr(testo.GetValue(f))) : f.Close()
                                       Next
                                   End Sub
            timer.Start()
            azione()
        End Using
        Return testi
    End Function

    ''' <summary>A Sollerix archive: two warehouses, three articles with barcodes and stock, two customers,
    ''' two documents with three lines and a stock movement, an article image and an attachment file.</summary>
    Private Function CreaArchivio() As String
        Dim archivio As String = Path.Combine(m_Cartella, "Archivio.mdb")
        ' The Jet OLE DB connection string, with its database password, is the same form used to
        ' reopen the archive in the last test.
        Dim stringa As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & archivio & ";Jet OLEDB:Database Password=<password-archivio>"
        Dim jet As Assembly = GetType(MeltaRix.MeltaRix).Assembly
        ' Catalog and connection come from the program's own assembly, so the archive is built by
        ' the same Jet classes the form uses to read it. The Create call is late-bound on an
        ' Object.
        Dim catalogo As Object = Activator.CreateInstance(jet.GetType("ADOX.Catalog"))
        catalogo.Create(stringa)
        Using c As DbConnection = CType(Activator.CreateInstance(jet.GetType("System.Data.OleDb.OleDbConnection"), stringa), DbConnection)
            c.Open()
            ' The statements run in order, so each table exists before its inserts. COUNTER keys
            ' number rows 1, 2, 3 in insert order, which is what the literal indexes rely on: the
            ' first document is Indice 1 and its two rows reference 1, and both barcodes reference
            ' article 1, A001.
            For Each istruzione In {
                "CREATE TABLE TabellaConfigurazioni (Indice COUNTER PRIMARY KEY, RagioneSociale TEXT(255), PIva TEXT(255))",
                "INSERT INTO TabellaConfigurazioni (RagioneSociale, PIva) VALUES ('Ferramenta Rossi', '01234567890')",
                "CREATE TABLE TabellaMagazzini (Indice COUNTER PRIMARY KEY, Codice TEXT(50), Descrizione TEXT(255))",
                "INSERT INTO TabellaMagazzini (Codice, Descrizione) VALUES ('01', 'Sede')",
                "INSERT INTO TabellaMagazzini (Codice, Descrizione) VALUES ('02', 'Deposito')",
                "CREATE TABLE TabellaArticoli (Indice COUNTER PRIMARY KEY, Codice TEXT(50), Descrizione MEMO, Qta DOUBLE, PrezzoVendita1 DOUBLE, Campo1 TEXT(255), Campo2 TEXT(255), Campo3 TEXT(255), Campo4 TEXT(255), Campo5 TEXT(255))",
                "INSERT INTO TabellaArticoli (Codice, Descrizione, Qta, PrezzoVendita1, Campo1) VALUES ('A001', 'Martello', 7, 12.5, 'Utensili')",
                "INSERT INTO TabellaArticoli (Codice, Descrizione, Qta, PrezzoVendita1, Campo1) VALUES ('A002', 'Cacciavite l''Ideale', 10, 4.9, 'Utensili')",
                "INSERT INTO TabellaArticoli (Codice, Descrizione, Qta, PrezzoVendita1, Campo1) VALUES ('A003', 'Viti 4x40', 500, 0.05, 'Minuteria')",
                "CREATE TABLE TabellaMagazziniAssociataArticoli (Indice COUNTER PRIMARY KEY, CodiceArticoloAssociato TEXT(50), CodiceMagazzino TEXT(10), Qta DOUBLE, Attivo INTEGER)",
                "INSERT INTO TabellaMagazziniAssociataArticoli (CodiceArticoloAssociato, CodiceMagazzino, Qta, Attivo) VALUES ('A001', '01', 5, 1)",
                "INSERT INTO TabellaMagazziniAssociataArticoli (CodiceArticoloAssociato, CodiceMagazzino, Qta, Attivo) VALUES ('A001', '02', 2, 1)",
                "INSERT INTO TabellaMagazziniAssociataArticoli (CodiceArticoloAssociato, CodiceMagazzino, Qta, Attivo) VALUES ('A002', '01', 10, 1)",
                "INSERT INTO TabellaMagazziniAssociataArticoli (CodiceArticoloAssociato, CodiceMagazzino, Qta, Attivo) VALUES ('A003', '02', 500, 1)",
                "CREATE TABLE TabellaCodiciABarre (Indice COUNTER PRIMARY KEY, IndiceArticoloAssociatoOK LONG, CodiceArticoloAssociato TEXT(50), CodiceABarre TEXT(50))",
                "INSERT INTO TabellaCodiciABarre (IndiceArticoloAssociatoOK, CodiceArticoloAssociato, CodiceABarre) VALUES (1, 'A001', '8001234567890')",
                "INSERT INTO TabellaCodiciABarre (IndiceArticoloAssociatoOK, CodiceArticoloAssociato, CodiceABarre) VALUES (1, 'A001', '8001234567891')",
                "CREATE TABLE TabellaAnagrafiche (Indice COUNTER PRIMARY KEY, Cliente INTEGER, Codice TEXT(50), RagioneSociale TEXT(255), Campo1 TEXT(255), Campo2 TEXT(255), Campo3 TEXT(255), Campo4 TEXT(255), Campo5 TEXT(255), Campo6 TEXT(255), Campo7 TEXT(255), Campo8 TEXT(255), Campo9 TEXT(255))",
                "INSERT INTO TabellaAnagrafiche (Cliente, Codice, RagioneSociale, Campo1) VALUES (1, 'C001', 'Bianchi S.r.l.', 'Nord')",
                "INSERT INTO TabellaAnagrafiche (Cliente, Codice, RagioneSociale, Campo1) VALUES (1, 'C002', 'Verdi Mario', 'Sud')",
                "CREATE TABLE TabellaDocumenti (Indice COUNTER PRIMARY KEY, CodiceDocumento TEXT(10), TipoDocumento TEXT(50), NumeroDocumento LONG, DataDocumento DATETIME, IndiceAnagrafica LONG, RagioneSociale TEXT(255))",
                "INSERT INTO TabellaDocumenti (CodiceDocumento, TipoDocumento, NumeroDocumento, DataDocumento, IndiceAnagrafica, RagioneSociale) VALUES ('FT', 'Fattura', 12, ?, 1, 'Bianchi S.r.l.')",
                "INSERT INTO TabellaDocumenti (CodiceDocumento, TipoDocumento, NumeroDocumento, DataDocumento, IndiceAnagrafica, RagioneSociale) VALUES ('DDT', 'Documento di trasporto', 5, ?, 2, 'Verdi Mario')",
                "CREATE TABLE TabellaRighe (Indice COUNTER PRIMARY KEY, IndiceDocumento LONG, Codice TEXT(50), Descrizione MEMO, Qta DOUBLE, PrezzoUnitario DOUBLE)",
                "INSERT INTO TabellaRighe (IndiceDocumento, Codice, Descrizione, Qta, PrezzoUnitario) VALUES (1, 'A001', 'Martello', 2, 12.5)",
                "INSERT INTO TabellaRighe (IndiceDocumento, Codice, Descrizione, Qta, PrezzoUnitario) VALUES (1, 'A002', 'Cacciavite l''Ideale', 3, 4.9)",
                "INSERT INTO TabellaRighe (IndiceDocumento, Codice, Descrizione, Qta, PrezzoUnitario) VALUES (2, 'A003', 'Viti 4x40', 100, 0.05)",
                "CREATE TABLE TabellaMovimentiArticoli (Indice COUNTER PRIMARY KEY, IndiceDocumento LONG, CodiceDocumento TEXT(10), TipoDocumento TEXT(50), NumeroDocumento LONG, DataDocumento DATETIME, Codice TEXT(50), Scarica DOUBLE, Carica DOUBLE, TipoMovimento TEXT(50))",
                "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, CodiceDocumento, TipoDocumento, NumeroDocumento, DataDocumento, Codice, Scarica, Carica, TipoMovimento) VALUES (1, 'FT', 'Fattura', 12, ?, 'A001', 2, 0, 'Documento')",
                "CREATE TABLE TabellaImmagini (Indice COUNTER PRIMARY KEY, Tipo TEXT(50), IndiceAssociato LONG, Immagine LONGBINARY)",
                "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, Immagine) VALUES ('Articoli', 1, ?)",
                "CREATE TABLE TabellaAllegati (Indice COUNTER PRIMARY KEY, IndiceAssociato LONG, Tipo TEXT(50), Nome TEXT(255))"}
                ' The dates (and the image) go as parameters, as the programs write them
                Dim valore As Object = If(istruzione.Contains("'FT'"), #3/15/2024#, #4/2/2024#)
                Using comando = c.CreateCommand()
                    comando.CommandText = istruzione
                    ' Only statements containing ? get a single positional parameter. The image
                    ' insert gets the byte array; the others get the date chosen just above, so
                    ' the FT document and its stock movement share one date and the DDT document
                    ' has the other.
                    If istruzione.Contains("?") Then
                        Dim parametro = comando.CreateParameter()
                        parametro.Value = If(istruzione.Contains("Immagini"), New Byte() {137, 80, 78, 71, 1, 2, 3}, valore)
                        comando.Parameters.Add(parametro)
                    End If
                    comando.ExecuteNonQuery()
                End Using
            Next
        End Using
        ' The attachment exists only as a file under Allegati\Articoli\2, while TabellaAllegati
        ' stays empty. Folder 2 is article Indice 2 (A002), and the migration test expects a row
        ' built from this folder.
        Directory.CreateDirectory(Path.Combine(m_Cartella, "Allegati", "Articoli", "2"))
        ' The text is 24 characters of ASCII, so its UTF-8 size is 24 bytes, the Dimensione the
        ' migration test asserts.
        File.WriteAllText(Path.Combine(m_Cartella, "Allegati", "Articoli", "2", "Scheda tecnica.txt"), "Cacciavite a taglio 5 mm")
        Return archivio
    End Function

    <Fact>
    Public Sub SbloccaSoloConLaPasswordDelSoftware()
        ' A wrong password must leave GroupBox3 disabled and the password group GroupBox7 usable.
        Controllo(Of TextBox)("PasswordSoftware").Text = "password sbagliata"
        Controllo(Of Button)("Sblocca").PerformClick()
        Assert.False(Controllo(Of GroupBox)("GroupBox3").Enabled)
        Assert.True(Controllo(Of GroupBox)("GroupBox7").Enabled)

        Sblocca()
        For Each nome In {"GroupBox1", "GroupBox2", "GroupBox3", "GroupBox4", "GroupBox5", "GroupBox8"}
            Assert.True(Controllo(Of GroupBox)(nome).Enabled, nome)
        Next
        Assert.False(Controllo(Of GroupBox)("GroupBox7").Enabled)
        ' After the right password the six groups are enabled, GroupBox7 is disabled and the
        ' password box is cleared.
        Assert.Equal("", Controllo(Of TextBox)("PasswordSoftware").Text)
    End Sub

    <Fact>
    Public Sub IlServerDelleLicenzeRifiutaLAccountEImportaSiFerma()
        Sblocca()
        Controllo(Of TextBox)("Account").Text = "mario.rossi"
        Controllo(Of TextBox)("Password").Text = "segreta"
        ' An archive path is filled in so the click gets as far as the account check, which
        ' refuses because the licence server is unreachable.
        Controllo(Of TextBox)("PercorsoDatabaseMSAccess").Text = CreaArchivio()

        Dim testi = Messaggi(Sub() Controllo(Of Button)("Importa").PerformClick())

        Assert.Equal({"Attenzione, i dati dell'account del software ""BelneNix"" non sono corretti!"}, testi)
        ' Exactly one message, no database name set and the form enabled again show that Importa
        ' stopped at the account check.
        Assert.Null(Campo("g_NomeDatabase"))
        Assert.True(m_Form.Enabled)
    End Sub

    <Fact>
    Public Sub ControllaCodiciDuplicatiElencaICodiciDellArchivioScelto()
        Sblocca()
        Controllo(Of ComboBox)("TipoDatabase").SelectedItem = "MS Access"
        Controllo(Of TextBox)("PercorsoDatabaseMSAccess").Text = CreaArchivio()
        Dim controlla = Controllo(Of Button)("ControllaCodiciDuplicati")
        ' A fresh archive has unique codes, so the first click reports none.
        Assert.Equal({"Nessun codice articolo duplicato nell'archivio selezionato."}, Messaggi(Sub() controlla.PerformClick()))

        ' This works because the check left ConnessioneDBOrigine pointing at this archive. After
        ' the three inserts A001 appears 2 times and A003 3 times, and the report lists them in
        ' code order with these counts, read afresh on the second click.
        EseguiSuArchivio("INSERT INTO TabellaArticoli (Codice, Descrizione) VALUES ('A003', 'Viti 4x40 sfuse')")
        EseguiSuArchivio("INSERT INTO TabellaArticoli (Codice, Descrizione) VALUES ('A001', 'Martello doppione')")
        EseguiSuArchivio("INSERT INTO TabellaArticoli (Codice, Descrizione) VALUES ('A003', 'Viti 4x40 in scatola')")
        Assert.Equal({"Codici articolo duplicati nell'archivio selezionato (l'importazione copia solo il primo articolo di ciascun codice):" & vbCrLf & "A001 (2 volte)" & vbCrLf & "A003 (3 volte)"},
                     Messaggi(Sub() controlla.PerformClick()))
    End Sub

    <Fact>
    Public Sub MigraLArchivioAccessInUnNuovoDatabaseBelneNix()
        Dim archivio = CreaArchivio()
        ' Both databases are created beforehand, so the import writes into existing, empty
        ' databases.
        EseguiMySql("CREATE DATABASE " & m_Nome & "_dati; CREATE DATABASE " & m_Nome & "_file;")
        Sblocca()
        Controllo(Of ComboBox)("TipoDatabase").SelectedItem = "MS Access"
        Controllo(Of TextBox)("PercorsoDatabaseMSAccess").Text = archivio
        Controllo(Of TextBox)("Password").Text = Utente
        Assert.True(m_Form.ControllaCorrettezzaArchivio())

        ' What ControllaCorrettezzaDatiAccount sets for a valid account, then Importa_Click after the checks
        Imposta("g_NomeDatabase", m_Nome & "_dati")
        Imposta("g_UtenteDatabase", Utente)
        Imposta("g_PartitaIvaAccountCliente", "01234567890")
        Imposta("ProceduraConclusaSenzaErrori", True)
        ' The form's own connection objects are redirected to this test's databases, which the
        ' account check would otherwise have chosen.
        CType(Campo("ConnessioneDBMySql_Dati"), MySqlConnection).ConnectionString = "Server=127.0.0.1; Database=" & m_Nome & "_dati;User Id=" & Utente & ";Password=" & Utente & ";Port=3306;"
        CType(Campo("ConnessioneDBMySql_File"), MySqlConnection).ConnectionString = "Server=127.0.0.1; Database=" & m_Nome & "_file;User Id=" & Utente & ";Password=" & Utente & ";Port=3306;"
        ' The archive has two warehouses, so 2 is stored before the import.
        Imposta("TotaleMagazziniInDatabaseDaImportare", m_Form.TrovaTotaleMagazziniInArchivio())
        ' A001 stands twice in the archive: the first is copied, its warehouse rows count once
        EseguiSuArchivio("INSERT INTO TabellaArticoli (Codice, Descrizione, Qta, PrezzoVendita1, Campo1) VALUES ('A001', 'Martello doppione', 9, 13, 'Utensili')")
        ' The duplicate A001 is added before the table list is loaded, so the record totals and
        ' the copy both see it.
        m_Form.CaricaElencoTabelleDB()
        ' Rows of the tables in the two grids (1+2+4+2+2+3+1 and 1+0), then articles and their warehouse rows
        Assert.Equal(15 + 1 + 4 + 4, m_Form.TrovaRecordTotaliArchivio())

        ' The repairs copy at the end of the realignment reads the vendor's SQL Server (DBGestioneInterventi)
        Dim errore = Assert.ThrowsAny(Of Exception)(Sub() m_Form.ImportaDati())
        ' ImportaDati fails only at its last step, so the assertions below inspect data it had
        ' already written.
        Assert.Contains("SQL Server does not exist", errore.Message)

        Dim dati = m_Nome & "_dati"
        ' More than 75 tables in the _dati schema show the full schema was created, not only the
        ' archive's tables.
        Assert.True(CInt(EseguiMySql("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = '" & dati & "'")) > 75)
        ' The first A001 (Qta 7) wins over the duplicate (Qta 9). Its warehouse quantities 5 and 2
        ' are not doubled. CodiciAggiuntivi holds the two barcodes, second-inserted first, each
        ' followed by |, with a leading |.
        Assert.Equal("Martello|7|5|2|1|1||8001234567891|8001234567890|", EseguiMySql("SELECT CONCAT_WS('|', Descrizione, Qta, QtaMagazzino01, QtaMagazzino02, Magazzino01, Magazzino02, CodiciAggiuntivi) FROM TabellaArticoli WHERE Codice = 'A001'", dati))
        ' The doubled apostrophe of the Access literal arrives as one apostrophe, and the price
        ' keeps its decimals.
        Assert.Equal("Cacciavite l'Ideale|4.9", EseguiMySql("SELECT CONCAT_WS('|', Descrizione, PrezzoVendita1) FROM TabellaArticoli WHERE Codice = 'A002'", dati))
        Assert.Equal("2", CStr(EseguiMySql("SELECT COUNT(*) FROM TabellaAnagrafiche WHERE Cliente = 1", dati)))
        Assert.Equal("2024-03-15|Bianchi S.r.l.", EseguiMySql("SELECT CONCAT_WS('|', DataDocumento, RagioneSociale) FROM TabellaDocumenti WHERE NumeroDocumento = 12", dati))
        Assert.Equal("A001,A002", EseguiMySql("SELECT GROUP_CONCAT(Codice ORDER BY Codice) FROM TabellaRighe WHERE IndiceDocumento = 1", dati))
        ' The movement's description is built from document code, type, number and the date
        ' written day/month/year.
        Assert.Equal("FT - Fattura n° 12 del 15/03/2024", EseguiMySql("SELECT DescrizioneDocumento FROM TabellaMovimentiArticoli", dati))
        ' The customers' Campo1 values become combo entries for Campo1_Anagrafica, in row-number
        ' order.
        Assert.Equal("Nord,Sud", EseguiMySql("SELECT GROUP_CONCAT(Descrizione ORDER BY NumeroRiga) FROM TabellaDatiCombo WHERE RiferimentoCombo = 'Campo1_Anagrafica'", dati))
        Assert.Equal("1", CStr(EseguiMySql("SELECT OrdinamentoNumerico FROM TabellaAnagrafiche WHERE Codice = 'C001'", dati)))

        ' Progress: every table row of the grid copied is marked done
        Assert.NotNull(Controllo(Of PictureBox)("ImmagineSelezione").Image)
        Dim griglia = Controllo(Of DataGridView)("GrigliaTabelleDBati")
        ' A row counts as done when its second cell holds the very Image object of
        ' ImmagineSelezione, compared by reference.
        Dim fatte = griglia.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells(1).Value Is Controllo(Of PictureBox)("ImmagineSelezione").Image).Count()
        ' Every row but one carries the mark.
        Assert.Equal(griglia.RowCount - 1, fatte)

        ' The file database step: the article image and the attachment of the Allegati folder
        CType(Campo("ConnessioneDBMySql_File"), MySqlConnection).Open()
        ' These two steps are called directly, on the file connection the test opened just above.
        m_Form.InserisciDatiInMySql_File("TabellaImmagini")
        m_Form.InserisciDatiInMySql_File("TabellaAllegati")
        CType(Campo("ConnessioneDBMySql_File"), MySqlConnection).Close()
        Dim file = m_Nome & "_file"
        ' The image bytes come back as the Base64 of the same seven bytes, with the type and
        ' associated index unchanged.
        Assert.Equal("Articoli|1|" & Convert.ToBase64String(New Byte() {137, 80, 78, 71, 1, 2, 3}), EseguiMySql("SELECT CONCAT_WS('|', Tipo, IndiceAssociato, ImmagineBase64) FROM TabellaImmagini", file))
        ' The attachment row is built from the folder: IndiceAssociato 2 and type Articoli from
        ' the path, the file name and its extension, size 24, and the content as Base64 of its
        ' UTF-8 bytes.
        Assert.Equal("2|Articoli|Scheda tecnica.txt|.txt|24|" & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("Cacciavite a taglio 5 mm")),
                     EseguiMySql("SELECT CONCAT_WS('|', IndiceAssociato, Tipo, Nome, Estensione, Dimensione, AllegatoBase64) FROM TabellaAllegati", file))
    End Sub

    <Fact>
    Public Sub UnSecondoImportNellaStessaSessioneRileggeICodiciABarre()
        Dim archivio = CreaArchivio()
        Dim origine = CType(Campo("ConnessioneDBOrigine"), DbConnection)
        ' The connection string is set directly, so this test needs no form steps before loading
        ' the barcodes.
        origine.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & archivio & ";Jet OLEDB:Database Password=<password-archivio>"
        origine.Open()
        m_Form.CaricaDataTableCodiciABarre()
        Assert.Equal("|8001234567891|8001234567890|", m_Form.TrovaCodiciABarreArticolo("A001"))
        ' A second load on the same open connection must replace the barcode table, not add to it.
        ' The lookup after Close still gives the same two codes, not four, and does not need the
        ' connection open.
        m_Form.CaricaDataTableCodiciABarre()
        origine.Close()
        Assert.Equal("|8001234567891|8001234567890|", m_Form.TrovaCodiciABarreArticolo("A001"))
    End Sub

End Class
