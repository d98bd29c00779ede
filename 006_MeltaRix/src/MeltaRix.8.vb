' Holds support routines for the form: writing a text file from scratch, adding a row to the MySQL
' log table, fetching a file over FTP as a Base64 string, and building the destination database
' schema. Schema building starts in ControllaEsistenzaTabelleInDBDestinazione, which probes
' TabellaAnagrafiche and calls CreaDatabase when the probe fails with error number 5; CreaDatabase
' then runs the table routines in a fixed sequence. The schema code shares the form-level
' g_Comando string, so each routine overwrites it before running its own command. ScriviLog, the
' probe and ScriviVersioneApp use ConnessioneDBMySql_Dati without opening it, while
' TabellaImmagini and TabellaAllegati run on ConnessioneDBMySql_File, which CreaDatabase opens
' around them.
Imports System.Security.Cryptography
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports System.Net
Imports System.Drawing.Imaging
Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces any file at PercorsoFile so that it holds exactly TestoTMP and nothing from an
    ''' earlier write; errors from the delete or the write, such as a missing folder or a locked
    ''' file, reach the caller.
    ''' </summary>
    Sub ScriviFileErrore(ByVal PercorsoFile As String, ByVal TestoTMP As String)
        If System.IO.File.Exists(PercorsoFile) Then
            System.IO.File.Delete(PercorsoFile)
        End If

        System.IO.File.WriteAllText(PercorsoFile, TestoTMP)
    End Sub

    Sub ScriviLog(ByVal DataEdOra As String, ByVal Utente As String, ByVal NomeComputer As String, ByVal Descrizione As String, ByVal Release As String)
        Dim DbCommand As New MySqlCommand
        ' Builds a single INSERT whose value order must match this column list; the user name,
        ' computer name and description go through ConvertiInStringa, and the date goes through
        ' ConvertiInDataEdOraPerDBMySQL.
        Dim Comando As String = "INSERT INTO TabellaLog (Utente, NomeComputer, DataEdOra, Descrizione, ReleaseSoftware) "
        Comando = Comando & "VALUES ("
        Comando = Comando & "'" & ConvertiInStringa(Utente) & "',"
        Comando = Comando & "'" & ConvertiInStringa(NomeComputer) & "',"
        Comando = Comando & "'" & ConvertiInDataEdOraPerDBMySQL(DataEdOra) & "',"
        Comando = Comando & "'" & ConvertiInStringa(Descrizione) & "',"
        ' ReleaseSoftware is always stored as an empty string, because the Release argument is not
        ' used in the statement.
        Comando = Comando & "''"
        Comando = Comando & ")"

        DbCommand.CommandText = Comando
        DbCommand.Connection = ConnessioneDBMySql_Dati
        ' Runs on the shared data connection, which must already be open; any database error
        ' propagates from here to the caller.
        DbCommand.ExecuteNonQuery()
        DbCommand.Dispose()

    End Sub

    ''' <summary>
    ''' Downloads the file at the FTP URL into the application's Temp folder, encodes it with
    ''' ConvertiFileInBase64, then deletes the temporary copy; the result is the Base64 text, or ""
    ''' when one of the three handled exceptions occurs.
    ''' </summary>
    Function ScaricaETrasformaAllegatoInBase64(ByVal URLFileDaScaricareEConvertire As String) As String
        Dim Rifiuta As Boolean = False
        Dim requestFTPFileDownload As FtpWebRequest = Nothing
        Dim responseFTPFileDownload As FtpWebResponse = Nothing
        Dim responseFTPFileDownloadStream As Stream = Nothing
        Dim fileScaricato As FileStream = Nothing
        Dim byteBufferMaxSize As Integer
        Dim byteBuffer As Byte()
        Dim bytesRead As Integer
        Dim nomeFileDaScaricare As String
        Dim ftpUTenteDB As String = "<FTP_USERNAME>"
        Dim ftpPswDB As String = "<FTP_PASSWORD>"
        Dim FileBase64 As String = ""
        Dim PercorsoFileTemp As String = ""

        ' A malformed URL raises UriFormatException, a failed login or a missing remote file
        ' raises WebException, and problems with the local file raise IOException; all three end
        ' with an empty result.
        Try

            ' Creo la richiesta di download ...
            requestFTPFileDownload = WebRequest.Create(URLFileDaScaricareEConvertire)
            requestFTPFileDownload.Credentials = New NetworkCredential(ftpUTenteDB, ftpPswDB)
            ' DownloadFile makes GetResponse fetch the remote file's content, which is then read
            ' through the response stream.
            requestFTPFileDownload.Method = WebRequestMethods.Ftp.DownloadFile

            ' Eseguo la richiesta ...
            responseFTPFileDownload = requestFTPFileDownload.GetResponse()

            ' Prendo i dati ritornati come risposta della richiesta download eseguita poco sopra ...
            responseFTPFileDownloadStream = responseFTPFileDownload.GetResponseStream()

            ' Prendo il nome del file da scaricare ...
            nomeFileDaScaricare = Path.GetFileName(requestFTPFileDownload.RequestUri.LocalPath)

            ' Creo il file temporaneo nella cartella dati dell'applicazione ...
            fileScaricato = File.Create(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Temp\" & nomeFileDaScaricare)
            ' The file just created under ApplicationData\BelneNix\Temp takes the remote
            ' file's name, so an existing file with that name is overwritten. If the Temp folder
            ' does not exist, the IOException handler returns "".
            PercorsoFileTemp = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Temp\" & nomeFileDaScaricare

            byteBufferMaxSize = 1024
            ' VB array bounds are upper indexes, so New Byte(1024) holds 1025 bytes, and each Read
            ' asks for up to 1025 bytes.
            byteBuffer = New Byte(byteBufferMaxSize) {}
            bytesRead = 0

            ' Estrapolo il contenuto del file dallo stream precedentemente ricavato dalla richiesta di download, 
            ' e scrivo questo contenuto sul file temporaneo
            Do
                ' Read may return fewer bytes than requested before the end of the stream, so only
                ' bytesRead bytes are written; a return value of 0 means the stream has ended.
                bytesRead = responseFTPFileDownloadStream.Read(byteBuffer, 0, byteBuffer.Length)
                If bytesRead = 0 Then Exit Do
                fileScaricato.Write(byteBuffer, 0, bytesRead)
            Loop
            ' Closing here flushes the last bytes and releases the handle, so ConvertiFileInBase64
            ' sees the whole file and the later delete can remove it.
            fileScaricato.Close()

            ' Trasformo il file in Base64 ...
            FileBase64 = ConvertiFileInBase64(PercorsoFileTemp)

            If System.IO.File.Exists(PercorsoFileTemp) Then
                System.IO.File.Delete(PercorsoFileTemp)
            End If

        Catch ex As UriFormatException

            ' Each handler closes whichever streams were opened before the failure and sets
            ' Rifiuta, so the Finally block also forces the result to "".
            If Not (responseFTPFileDownloadStream Is Nothing) = True Then
                responseFTPFileDownloadStream.Close()
            End If

            If Not (fileScaricato Is Nothing) = True Then
                fileScaricato.Close()
            End If

            FileBase64 = ""
            Rifiuta = True

        Catch ex As System.Net.WebException

            If Not (responseFTPFileDownloadStream Is Nothing) = True Then
                responseFTPFileDownloadStream.Close()
            End If

            If Not (fileScaricato Is Nothing) = True Then
                fileScaricato.Close()
            End If

            FileBase64 = ""
            Rifiuta = True

        Catch ex As System.IO.IOException

            If Not (responseFTPFileDownloadStream Is Nothing) = True Then
                responseFTPFileDownloadStream.Close()
            End If

            If Not (fileScaricato Is Nothing) = True Then
                fileScaricato.Close()
            End If

            FileBase64 = ""
            Rifiuta = True

        Finally

            ' Finally runs on every exit; on the success path this is where the response stream is
            ' closed, and exceptions of other types propagate only after this cleanup.
            If Not (responseFTPFileDownloadStream Is Nothing) = True Then
                responseFTPFileDownloadStream.Close()
            End If

            If Not (fileScaricato Is Nothing) = True Then
                fileScaricato.Close()
            End If

            ' Rifiuta is set only by the three handlers, so a successful download keeps its Base64
            ' text.
            If Rifiuta = True Then
                FileBase64 = ""
            End If

        End Try

        Return FileBase64

    End Function

    ''' <summary>
    ''' Checks whether the destination schema exists by counting rows in TabellaAnagrafiche; the
    ''' count is never used, only whether the query fails.
    ''' </summary>
    Sub ControllaEsistenzaTabelleInDBDestinazione()

        On Error GoTo ProssimaRigaAnagrafica

        Dim DbCommand As New MySqlCommand
        Dim myDataReader As MySqlDataReader
        ' Reuses the shared g_Comando field, which the table routines later overwrite.
        g_Comando = "Select count(*) as TotaleAnagrafiche From TabellaAnagrafiche WHERE Indice > 0 "

        DbCommand.CommandText = g_Comando
        DbCommand.Connection = ConnessioneDBMySql_Dati
        myDataReader = DbCommand.ExecuteReader

        If myDataReader.HasRows = True Then
            myDataReader.Read()
        End If

        ' The reader must be closed because later commands reuse the same connection.
        myDataReader.Close()

        ' On Error GoTo 0 followed by Exit Sub turns off the handler and keeps the normal path
        ' from falling into the label below.
        On Error GoTo 0
        Exit Sub
ProssimaRigaAnagrafica:

        ' Only error number 5 is treated as a missing table: CreaDatabase runs, and Resume Next
        ' continues with the statement after the one that failed. Any other number reaches End Sub
        ' and leaves without action.
        If Err.Number = 5 Then
            ' Non esiste la tabella ...
            CreaDatabase()
            Resume Next
        End If
    End Sub

    ''' <summary>
    ''' Shows progress in the form caption and runs the table routines strictly in the order listed,
    ''' then records the schema update state and the app version.
    ''' </summary>
    Sub CreaDatabase()

        Me.Text = "MeltaRix" & " - " & "CREAZIONE DATABASE DESTINAZIONE IN CORSO ..."

        TabellaConfigurazioni()
        TabellaVersione()
        TabellaUtenti()
        TabellaBanche()
        TabellaIva()
        TabellaTipiDiDocumenti()
        TabellaParametriDocumenti()
        TabellaAutomezzi()
        TabellaAnagrafiche()
        TabellaVariabili()
        TabellaNomeSoftware()
        TabellaScadenze()
        TabellaOrdinamentoGriglia()
        TabellaPagamenti()
        TabellaArticoli()
        TabellaMagazzini()
        TabellaConfigurazioniImportazioniAnagrafiche()
        TabellaDocumenti()
        TabellaScadenzeDocumenti()
        TabellaDicitureDocumenti()
        TabellaPagamentiScadenza()
        TabellaUM()
        TabellaRighe()
        TabellaMovimentiArticoli()
        TabellaIvaDelDocumento()
        TabellaInventario()
        TabellaRigheInventario()
        TabellaRiba()
        TabellaPulsantiBanco()
        TabellaLiquidazioneIva()
        TabellaRiepilogoIva()
        TabellaAgenti()
        TabellaMovimentiAgenti()
        TabellaConfigurazioniMF()
        TabellaDistintaBase()
        TabellaSchedaProduzione()
        TabellaAssociataSchedaProduzione()
        TabellaDestinazioniAnagrafica()
        TabellaPrimaNota()
        TabellaContiPrimaNota()
        TabellaRiferimentiDocumenti()
        TabellaDatiAggiuntiviPA()
        TabellaFornitori()
        TabellaAssociataDatiAggiuntiviPA()
        TabellaCodiciFatturaPA()
        TabellaUtentiDispositiviMobili()
        TabellaSpostamentoArticoli()
        TabellaRigheSpostamentoArticoli()
        TabellaLotti()
        TabellaMemo()
        TabellaCommesse()
        TabellaDiarioPresenze()
        TabellaTipologieDiarioPresenze()
        TabellaAutomezziAziendali()
        TabellaRigheAutomezziAziendali()
        TabellaConfigurazioniStampaEtichette()
        TabellaLavagna()
        TabellaGruppiProvvigioniAgenti()
        TabellaModelliSollecitoPagamento()
        TabellaSollecitiPagamenti()
        TabellaLog()
        TabellaApp()
        TabellaAppuntamenti()
        TabellaDatiCombo()
        TabellaCondizioniAllegate()
        TabellaMassimaliEnasarco()
        TabellaSchedaAssistenza()
        TabellaRigheSchedaAssistenza()
        TabellaProgrammazioneInterventi()
        TabellaInterventiProgrammati()
        TabellaVariabiliNEW()
        TabellaAltriDatiRigheDocumento()
        TabellaDatiAziendaliFE()
        TabellaLavorazioniLorvoTia()
        TabellaFattureElettroniche()
        TabellaOrdiniNSO()
        TabellaStampa()
        TabellaVariabiliKEY()

        TabellaAggiornamentoDB()

        ' Has to come after TabellaApp is created higher up, because it reads from and writes to
        ' that table.
        ScriviVersioneApp()

        ' Lets the form process pending window messages, such as repainting the caption, before
        ' the file connection is opened.
        System.Windows.Forms.Application.DoEvents()


        ' The file connection is opened only for the two tables that live on it and is closed
        ' right after. Both routines trap their own errors with On Error Resume Next, so the Close
        ' is always reached.
        ConnessioneDBMySql_File.Open()

        TabellaImmagini()
        TabellaAllegati()

        ConnessioneDBMySql_File.Close()

        Me.Text = "MeltaRix"

    End Sub


    ''' <summary>
    ''' Turns a field name, a type keyword and an optional length into a MySQL column definition,
    ''' e.g. ("Tipo","TEXT","256") gives "Tipo VARCHAR(256)" and ("IndiceAssociato","LONG","") gives
    ''' "IndiceAssociato INT".
    ''' </summary>
    Function CampoDB(ByVal NomeCampo As String, ByVal TipoCampo As String, ByVal LunghezzaCampo As String) As String
        Dim jTipoCampo As String = ""
        Dim jNomeCampo As String = ""
        Dim TestoDaRitornare As String = ""

        Select Case TipoCampo
            ' This case adds its own parentheses, so ("Id","COUNTER PRIMARY KEY","") yields "(Id
            ' INT IDENTITY (1,1) PRIMARY KEY)".
            Case "COUNTER PRIMARY KEY"
                jNomeCampo = "(" & NomeCampo
                jTipoCampo = "INT IDENTITY (1,1) PRIMARY KEY)"
            Case "TEXT"
                jNomeCampo = NomeCampo
                jTipoCampo = "VARCHAR"
            Case "INTEGER"
                jNomeCampo = NomeCampo
                jTipoCampo = "SMALLINT"
            Case "LONG"
                jNomeCampo = NomeCampo
                jTipoCampo = "INT"
            Case "DOUBLE"
                jNomeCampo = NomeCampo
                jTipoCampo = "DOUBLE"
            Case "DATE"
                jNomeCampo = NomeCampo
                jTipoCampo = "DATE"
            Case "DATETIME"
                jNomeCampo = NomeCampo
                jTipoCampo = "DATETIME"
            Case "MEMO"
                jNomeCampo = NomeCampo
                jTipoCampo = "MEDIUMTEXT"
            Case "LONGBINARY"
                jNomeCampo = NomeCampo
                ' LONGBINARY becomes a text column, which stores the Base64 strings kept by
                ' TabellaImmagini and TabellaAllegati.
                jTipoCampo = "LONGTEXT"
            Case "BOOLEAN"
                jNomeCampo = NomeCampo
                jTipoCampo = "BOOLEAN"
        End Select

        ' An unrecognised TipoCampo leaves both parts empty, so the result is just " " plus any
        ' length suffix.
        TestoDaRitornare = jNomeCampo & " " & jTipoCampo

        ' The length is added after the type only when one is given, so DOUBLE and DATE fields
        ' come out without parentheses.
        If Not LunghezzaCampo = "" Then
            TestoDaRitornare = TestoDaRitornare & "(" & LunghezzaCampo & ")"
        End If

        Return TestoDaRitornare

    End Function

    ''' <summary>
    ''' Sets the version in TabellaApp to "0.0.0". It updates every row with Indice &gt; 0 if such a
    ''' row exists, and otherwise inserts one row.
    ''' </summary>
    Sub ScriviVersioneApp()

        Dim DbCommand As New MySqlCommand
        Dim myDataReader As MySqlDataReader
        Dim AppVersione As String = "0.0.0"
        Dim ComandoLettura As String

        ComandoLettura = "Select * FROM TabellaApp where Indice > 0 "

        DbCommand.CommandText = ComandoLettura
        DbCommand.Connection = ConnessioneDBMySql_Dati
        myDataReader = DbCommand.ExecuteReader

        If myDataReader.HasRows = True Then

            g_Comando = "UPDATE TabellaApp SET "
            g_Comando = g_Comando & "Versione = '" & AppVersione & "' "
            g_Comando = g_Comando & "WHERE Indice > 0 "

        Else
            g_Comando = "INSERT INTO TabellaApp (Versione) VALUES ('" & AppVersione & "')"
        End If

        ' Closing the reader first is required before the same DbCommand and connection can run
        ' the UPDATE or INSERT.
        myDataReader.Close()

        DbCommand.CommandText = g_Comando
        DbCommand.Connection = ConnessioneDBMySql_Dati
        DbCommand.ExecuteNonQuery()
        DbCommand.Dispose()

    End Sub

    Sub TabellaImmagini()
        ' With On Error Resume Next, a failing statement is skipped and does not stop the sequence
        ' in CreaDatabase.
        On Error Resume Next

        Dim NomeTabella As String
        Dim DbCommand As New MySqlCommand

        NomeTabella = "TabellaImmagini"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " "
        ' The table is created with only its auto-increment key; MEDIUMINT UNSIGNED limits Indice
        ' to 16,777,215.
        g_Comando = g_Comando & "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) "
        g_Comando = g_Comando & "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' Statements are joined with ";" so the whole batch runs in one ExecuteNonQuery. ADD
        ' COLUMN IF NOT EXISTS lets the routine run again on an existing table and add only the
        ' columns that are missing.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociato", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImmagineBase64", "LONGBINARY", "") & ";"


        DbCommand.CommandText = g_Comando
        ' Runs on the file connection, which CreaDatabase has opened just before this call.
        DbCommand.Connection = ConnessioneDBMySql_File
        DbCommand.ExecuteNonQuery()
        DbCommand.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Creates the attachments table on the file connection, with the same create-then-add-columns
    ''' batch as TabellaImmagini, so repeated runs only add missing columns.
    ''' </summary>
    Sub TabellaAllegati()
        On Error Resume Next

        Dim NomeTabella As String
        Dim DbCommand As New MySqlCommand

        NomeTabella = "TabellaAllegati"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " "
        g_Comando = g_Comando & "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) "
        g_Comando = g_Comando & "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociato", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nome", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Estensione", "TEXT", "256") & ";"
        ' With no length given, CampoDB returns "Dimensione DOUBLE" without parentheses.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Dimensione", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AllegatoBase64", "LONGBINARY", "") & ";"

        DbCommand.CommandText = g_Comando
        DbCommand.Connection = ConnessioneDBMySql_File
        DbCommand.ExecuteNonQuery()
        DbCommand.Dispose()

        On Error GoTo 0

    End Sub

End Class
