''' <summary>
''' Brings the local Access database up to the current schema and then records in Parametri.ini
''' which program version did so. On load, CreaDBL creates the .mdb file when it is absent, opens it
''' through the shared connection string and runs one DDL statement per table and per column, each
''' through the same command object and the shared g_Comando variable. Because CreaDBL runs under On
''' Error Resume Next, a statement that fails, such as creating a table or column that already
''' exists, is skipped, and the rest still run, so the same pass works for both a new file and an
''' older one. After CreaDBL returns, the load handler writes g_Versione under
''' Generali/VersioneDBLocale and closes the form, which has no other role.
''' </summary>
Public Class F_CreazioneAggiornamentoDBAccess

    ''' <summary>
    ''' Runs the whole job as soon as the form loads and never waits for user input, so showing this
    ''' form is what triggers the database update.
    ''' </summary>
    Private Sub F_CreazioneAggiornamentoDBAccess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors raised inside CreaDBL are absorbed there by its own Resume Next handler and never
        ' reach L0, so this handler only catches failures in the ini write or in this procedure's
        ' own steps.
        On Error GoTo L0
        Call CreaDBL()
        ' The version is recorded only after CreaDBL returns, and it is recorded even if some DDL
        ' statements failed inside it, because those failures are not reported back to this
        ' caller.
        Call FunzioniGenerali.ScriviSuIni(My.Application.Info.DirectoryPath + "\Parametri.ini", "Generali", "VersioneDBLocale", DichiarazioniGenerali.g_Versione, False)
        Me.Close()
        On Error GoTo 0
        Exit Sub
' Reached when the ini write raises, so the form closes without VersioneDBLocale being updated,
' and the next run still sees the older stored version.
L0:     'Chiude form con errori
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds every table and column the local database needs, in a fixed order: each table is named
    ''' first and then its columns are added one ALTER TABLE at a time. Keeping each column in its
    ''' own statement means that a column already present in an older file only fails its own
    ''' statement, while the columns that are really new are still added. To add a column in a later
    ''' version, append another ALTER to the matching block, and it will reach both new and existing
    ''' files.
    ''' </summary>
    Public Sub CreaDBL()
        ' Makes every failed statement fall through to the next line. This is what lets the same
        ' sequence be rerun on a file that already has some of these tables: for example, on a
        ' file that already has TabellaCodici but lacks its Tipo column, the CREATE and the first
        ' two ALTERs fail silently and only Tipo is added.
        On Error Resume Next

        Dim cat As ADOX.Catalog
        Dim tbl As ADOX.Table
        Dim ky As ADOX.Key

        Dim Cnt_DBNew As System.Data.OleDb.OleDbCommand
        Dim Cnt_DBNew1 As New System.Data.OleDb.OleDbCommand
        Dim Cnx_DBNew As New System.Data.OleDb.OleDbConnection
        Dim NomeTabella As String

        cat = New ADOX.Catalog
        tbl = New ADOX.Table
        ky = New ADOX.Key

        ' The file is created only when missing, so an existing database keeps its data and is
        ' only extended by the statements below. The password given here is part of the file as
        ' created, and later opens must supply a matching one.
        If System.IO.File.Exists(g_PercorsoDBL) = False Then
            cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & g_PercorsoDBL & ";" &
                        "Jet OLEDB:Database Password=" & "DB_PASSWORD_PLACEHOLDER")
        End If

        ' The connection uses the shared g_StringaConnessioneDBL rather than the string built
        ' above, so it must point at the same g_PercorsoDBL file with the same password. If Open
        ' fails, every statement below fails too and is skipped under Resume Next, leaving the
        ' file unchanged.
        Cnx_DBNew.ConnectionString = g_StringaConnessioneDBL
        Cnx_DBNew.Open()

        ' One command object and the global g_Comando carry every statement in turn. After this
        ' method ends, g_Comando holds the last DDL text run here.
        Cnt_DBNew = New System.Data.OleDb.OleDbCommand

        '**************************************************************************
        'CREAZIONE DELLE TABELLE PER L'AGGIORNAMENTO DEL DATABASE
        ' TABELLACODICI

        NomeTabella = "TabellaCodici"
        ' The CREATE statement names the table but lists no columns. Each column, including the
        ' key, comes from a separate ALTER, so the table body is built up in the same way whether
        ' the table is new or already present.
        g_Comando = "CREATE TABLE " & NomeTabella & " "
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' COUNTER makes Indice a Jet autonumber that is filled in on each insert. Every table here
        ' gets this same key except TabellaImmaginiArticoli.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' TEXT(255) is the widest Jet text column, so any value longer than 255 characters needs a
        ' MEMO column instead.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Codice TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Tipo TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()


        '*************************************************************************************

        'Tabella di STAMPA
        NomeTabella = "TabellaStampa"
        ' Holds up to twenty separate description fields per row, plus a bold flag and a
        ' free-length memo. The fields are numbered so that code elsewhere can address them by
        ' position, Descrizione1 through Descrizione20.
        g_Comando = "CREATE TABLE " & NomeTabella & " "
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' Each numbered column is capped at 255 characters, and the memo column added at the end
        ' of this block is the one with no such cap.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione1 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione2 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione3 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione4 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione5 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione6 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione7 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione8 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione9 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione10 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione11 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione12 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione13 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione14 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione15 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione16 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione17 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione18 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione19 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione20 TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' Stored as a number, not text, unlike most fields in this method, so code writing to it
        ' must pass an integer value.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Grassetto INTEGER"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' MEMO is not limited to 255 characters, so text that would overflow one of the numbered
        ' Descrizione columns fits here.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN DescrizioneMEMO MEMO"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()


        '************************************************************
        'TABELLA VERSIONE
        NomeTabella = "TabellaVersione"
        ' Only the table and its one text column are created here. No row is inserted, so a newly
        ' created file has an empty TabellaVersione until other code writes to it.
        g_Comando = "CREATE TABLE " & NomeTabella & " "
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Versione TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        '************************************************************
        'TABELLA LOG
        NomeTabella = "TabellaLog"
        ' Each log row carries the database name, user, machine, a timestamp, a description and a
        ' release string. Only DataEdOra is a date type, so that is the only column here that
        ' sorts and filters by real date order.
        g_Comando = "CREATE TABLE " & NomeTabella & " "
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN NomeDatabase TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Utente TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN NomeComputer TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' DATETIME keeps date and time together in one value, so a single column orders log
        ' entries chronologically.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN DataEdOra DATETIME"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Release TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        '*************************************************************
        'TABELLETESTATEVISUALIZZAZIONEXML
        NomeTabella = "TabellaTestateVisualizzazioneXML"
        ' Holds one row per viewed document header. The child tables below refer back to these
        ' rows through their IndiceAssociatoDocumento column.
        g_Comando = "CREATE TABLE " & NomeTabella & " "
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Documento TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Causale TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' Numbers and amounts in the XML viewing tables are kept as TEXT(20), not as numeric
        ' types. Comparisons are therefore by text: "100" sorts before "20", and totals must be
        ' converted to numbers before any arithmetic. Values longer than 20 characters do not fit.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Art73 TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN RitenutaDAcconto TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN ImportoRitenuta TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN PercentualeRitenuta TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN CausaleRitenuta TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN FormatoTrasmissioneFattura TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN ImportoBollo TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN TotaleDocumento TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' TEXT(255), so the list of attachments stored per header is limited to 255 characters.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Allegati TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        '*******************************************************
        'RIGHE DOCUMENTI VISUALIZZAZIONE XML
        NomeTabella = "TabellaRigheVisualizzazioneXML"
        ' Holds the line items of a viewed document, several rows per header row. Each row has its
        ' own Indice key plus the header reference added next.
        g_Comando = "CREATE TABLE " & NomeTabella & " "
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' LONG is the same integer width as a Jet COUNTER, so this column can hold an Indice value
        ' from TabellaTestateVisualizzazioneXML. No constraint is declared, so the schema accepts
        ' any number, including one with no matching header.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN IndiceAssociatoDocumento LONG"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Codice TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' Here Descrizione is MEMO rather than TEXT(255), so a line description is not cut at 255
        ' characters, unlike the Descrizione column of TabellaLog.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Descrizione MEMO"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN UM TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' Quantity, price, discounts, total, VAT and withholding are all TEXT(20). Any code that
        ' adds up rows must convert these values from strings first.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Qta TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Prezzo TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Sconti TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Totale TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Iva TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Ritenuta TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Natura TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()


        '**********************************************
        'TABELLA RIEPILOGHI VISUALIZZAZIONE XML
        NomeTabella = "TabellaRiepiloghiVisualizzazioneXML"
        ' Holds the tax summary lines of a viewed document. It follows the same pattern as the
        ' line-item table: its own Indice plus an unconstrained LONG header reference.
        g_Comando = "CREATE TABLE " & NomeTabella & " "
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN IndiceAssociatoDocumento LONG"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN RiferimentoNormativo TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Iva TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Imposta TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Imponibile TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN SpeseAccessorie TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' Natura also appears in TabellaRigheVisualizzazioneXML, with the same TEXT(20) width, so
        ' values read from either table compare directly.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Natura TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        '**********************************************
        'TABELLA SCADENZE VISUALIZZAZIONE XML
        NomeTabella = "TabellaScadenzeVisualizzazioneXML"
        ' Holds the payment instalments of a viewed document, one row per due date, tied to a
        ' header row through IndiceAssociatoDocumento.
        g_Comando = "CREATE TABLE " & NomeTabella & " "
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Indice COUNTER PRIMARY KEY"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN IndiceAssociatoDocumento LONG"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN ModalitaPagamento TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' Narrower than the other text columns in this table, so a value longer than 50 characters
        ' does not fit.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN IBAN TEXT(50)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Istituto TEXT(255)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' Due dates are stored as TEXT(20), not DATETIME, so ordering by Scadenza follows string
        ' order. "10/02" sorts before "9/01", for example.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Scadenza TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Importo TEXT(20)"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        '*****************************************************************
        NomeTabella = "TabellaImmaginiArticoli"
        ' The only table without an Indice COUNTER key. IndiceArticolo is not declared unique or
        ' primary, so the schema allows several image rows for the same article number.
        g_Comando = "CREATE TABLE " & NomeTabella & " "
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN IndiceArticolo LONG"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' LONGBINARY stores raw binary data of any length, so image bytes go here unchanged and
        ' must be decoded by the code that reads them.
        g_Comando = "ALTER TABLE " & NomeTabella & " ADD COLUMN Immagine LONGBINARY"
        Cnt_DBNew.CommandText = g_Comando
        Cnt_DBNew.Connection = Cnx_DBNew
        Cnt_DBNew.ExecuteNonQuery()
        Cnt_DBNew.Dispose()

        ' Closing here ends the only connection this method opens. If the earlier Open failed,
        ' this call also fails and is skipped under Resume Next.
        Cnx_DBNew.Close()
        ' Turns off Resume Next before returning. Errors in the caller are then handled by the
        ' caller's own handler, not silently skipped.
        On Error GoTo 0
    End Sub
End Class
