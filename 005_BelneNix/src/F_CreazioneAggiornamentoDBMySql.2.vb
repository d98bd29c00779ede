' Builds and maintains a MySQL schema from generic field type names, records the application
' version, tidies article data, adds secondary indexes, and creates the image and attachment
' tables. Every method except CampoDB assembles SQL into the shared g_Comando string and runs it
' through a MySqlCommand on one of three connections: ConnessioneDB for data and indexes,
' ConnessioneDBCreazioneDatabase for the version row, and ConnessioneDB_FILE for the image and
' attachment tables. TabellaImmagini and TabellaAllegati call CampoDB to build each column
' definition. They act only when g_TipoAggiornamentoDatabase equals "DaCreare", so that flag must
' be set before they are called.
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni Form"


#End Region

#Region "Creazione e Aggiornamento DB Tabelle"

    ''' <summary>
    ''' Turns a generic field type into a MySQL column fragment of the form "name type(length)". For
    ''' example, CampoDB("Tipo", "TEXT", "256") gives "Tipo VARCHAR(256)", and
    ''' CampoDB("IndiceAssociato", "LONG", "") gives "IndiceAssociato INT". The type name must match
    ''' one of the listed cases exactly. An unlisted type leaves both parts empty, so the result is
    ''' a single space, plus "(length)" if a length was given.
    ''' </summary>
    Function CampoDB(ByVal NomeCampo As String, ByVal TipoCampo As String, ByVal LunghezzaCampo As String) As String

        CampoDB = ""

        Dim ParteUno As String = ""
        Dim ParteDue As String = ""

        ' ParteUno holds the column name and ParteDue holds the SQL type. Only the "COUNTER
        ' PRIMARY KEY" case puts its fragment inside parentheses.
        Select Case TipoCampo
            Case "COUNTER PRIMARY KEY"
                ParteUno = "(" & NomeCampo
                ParteDue = "INT IDENTITY (1,1) PRIMARY KEY)"

            ' VARCHAR takes its size from LunghezzaCampo, so TEXT callers pass a length, such as
            ' "256" in the table builders.
            Case "TEXT"
                ParteUno = NomeCampo
                ParteDue = "VARCHAR"

            Case "INTEGER"
                ParteUno = NomeCampo
                ParteDue = "SMALLINT"

            Case "LONG"
                ParteUno = NomeCampo
                ParteDue = "INT"

            Case "DOUBLE"
                ParteUno = NomeCampo
                ParteDue = "DOUBLE"

            Case "DATE"
                ParteUno = NomeCampo
                ParteDue = "DATE"

            Case "DATETIME"
                ParteUno = NomeCampo
                ParteDue = "DATETIME"

            ' MEMO becomes MEDIUMTEXT and LONGBINARY becomes LONGTEXT, so "binary" fields are
            ' stored as text. The table builders put base64 strings in them.
            Case "MEMO"
                ParteUno = NomeCampo
                ParteDue = "MEDIUMTEXT"

            Case "LONGBINARY"
                ParteUno = NomeCampo
                ParteDue = "LONGTEXT"

            Case "BOOLEAN"
                ParteUno = NomeCampo
                ParteDue = "BOOLEAN"

        End Select

        ' The name and type are joined with one space. For "DOUBLE" with no length, this gives
        ' "Dimensione DOUBLE".
        CampoDB = ParteUno & " " & ParteDue

        ' A length is added only when one is given. An empty string keeps a bare type such as INT
        ' or DATE, while "256" turns VARCHAR into VARCHAR(256).
        If LunghezzaCampo <> "" Then
            CampoDB = CampoDB & "(" & LunghezzaCampo & ")"
        End If


    End Function

    ''' <summary>
    ''' Writes g_VersioneApp into TabellaApp. It updates every row with Indice &gt; 0 when such rows
    ''' exist, and otherwise inserts a new row. The same command object first reads and then writes,
    ''' both on ConnessioneDBCreazioneDatabase.
    ''' </summary>
    Sub ScriviVersioneApp()


        Dim chkProg As New MySql.Data.MySqlClient.MySqlCommand
        Dim StrComando As String = "Select * FROM TabellaApp where Indice > 0 "
        chkProg.CommandText = StrComando
        chkProg.Connection = ConnessioneDBCreazioneDatabase
        ' This reader only tests whether any row exists. Its row data are never read.
        Dim aggProg As MySql.Data.MySqlClient.MySqlDataReader = chkProg.ExecuteReader()

        If aggProg.HasRows Then

            ' When rows exist, every row with Indice > 0 gets the same version. The WHERE clause
            ' repeats the condition used by the existence check.
            g_Comando = "UPDATE TabellaApp SET "

            g_Comando = g_Comando & "Versione = @Versione "

            g_Comando = g_Comando & "WHERE Indice > 0 "

        Else

            ' When the table has no such row, a single row is inserted, and its other columns are
            ' left to their defaults.
            g_Comando = "INSERT INTO TabellaApp (Versione) VALUES (@Versione)"

        End If

        ' The reader must be closed before the same connection can run another command. Without
        ' this, ExecuteNonQuery would fail because a reader is still open.
        aggProg.Close()

        chkProg.CommandText = g_Comando
        chkProg.Connection = ConnessioneDBCreazioneDatabase
        ' The version goes in as a parameter rather than being pasted into the SQL. This one
        ' parameter serves both the UPDATE and the INSERT text.
        chkProg.Parameters.AddWithValue("@Versione", g_VersioneApp)
        chkProg.ExecuteNonQuery()
        chkProg.Dispose()

    End Sub

    ''' <summary>
    ''' Tidies TabellaArticoli on ConnessioneDB. First it removes articles without a code. Then it
    ''' gives warehouse 1 to every article that has no warehouse flag set.
    ''' </summary>
    Sub RiallineaDati()

        Dim chkProg As New MySql.Data.MySqlClient.MySqlCommand

        ' Rows whose Codice is either an empty string or NULL are deleted. Both tests are needed
        ' because the two values are separate cases in SQL.
        g_Comando = "DELETE from TabellaArticoli where Codice = '' or Codice IS NULL;"

        chkProg.CommandText = g_Comando
        chkProg.Connection = ConnessioneDB
        chkProg.ExecuteNonQuery()
        chkProg.Dispose()


        ' The update applies only when all twenty Magazzino columns are NULL. An article with,
        ' say, Magazzino05 set is left unchanged, while one with none set gets Magazzino01 = 1.
        ' Because this runs after the delete, the removed code-less rows are not updated.
        g_Comando = "UPDATE TabellaArticoli SET Magazzino01 = 1 Where Magazzino01 IS NULL and Magazzino02 IS NULL and Magazzino03 IS NULL and Magazzino04 IS NULL and Magazzino05 IS NULL and Magazzino06 IS NULL and Magazzino07 IS NULL and Magazzino08 IS NULL and Magazzino09 IS NULL and Magazzino10 IS NULL and Magazzino11 IS NULL and Magazzino12 IS NULL and Magazzino13 IS NULL and Magazzino14 IS NULL and Magazzino15 IS NULL and Magazzino16 IS NULL and Magazzino17 IS NULL and Magazzino18 IS NULL and Magazzino19 IS NULL and Magazzino20 IS NULL;"

        chkProg.CommandText = g_Comando
        chkProg.Connection = ConnessioneDB
        chkProg.ExecuteNonQuery()
        chkProg.Dispose()



    End Sub

    ''' <summary>
    ''' Adds secondary indexes to many tables on ConnessioneDB. Each batch sends several ALTER TABLE
    ''' statements separated by semicolons in one command.
    ''' </summary>
    Sub InserisciIndiciInDB()

        ' Errors are passed over and the next line runs. Each index name equals its column name
        ' and no IF NOT EXISTS is used, so a second run raises duplicate-name errors, and these do
        ' not stop the later batches.
        On Error Resume Next

        Dim chkProg As New MySql.Data.MySqlClient.MySqlCommand

        ' The first batch covers the link columns (Indice…, Codice…) that join documents, rows,
        ' payment schedules, articles, customer and supplier records, and service records.
        g_Comando = "ALTER TABLE TabellaParametriDocumenti ADD INDEX CodiceDocumentoAssociato (CodiceDocumentoAssociato);"
        g_Comando = g_Comando & "ALTER TABLE TabellaVariabili ADD INDEX NomeVariabile (NomeVariabile);"
        g_Comando = g_Comando & "ALTER TABLE TabellaScadenze ADD INDEX IndiceDocumentoAssociato (IndiceDocumentoAssociato);"
        g_Comando = g_Comando & "ALTER TABLE TabellaScadenze ADD INDEX CodiceDocumentoAssociato (CodiceDocumentoAssociato);"
        g_Comando = g_Comando & "ALTER TABLE TabellaScadenze ADD INDEX NumeroDocumentoAssociato (NumeroDocumentoAssociato);"
        g_Comando = g_Comando & "ALTER TABLE TabellaScadenze ADD INDEX IndiceAnagrafica (IndiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaScadenze ADD INDEX IndiceCommessa (IndiceCommessa);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDocumenti ADD INDEX CodiceDocumento (CodiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDocumenti ADD INDEX IndiceAnagrafica (IndiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaScadenzeDocumenti ADD INDEX IndiceDocumento (IndiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaPagamentiScadenza ADD INDEX IndiceAssociatoScadenza (IndiceAssociatoScadenza);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRighe ADD INDEX IndiceDocumento (IndiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRighe ADD INDEX Codice (Codice);"
        g_Comando = g_Comando & "ALTER TABLE TabellaMovimentiArticoli ADD INDEX IndiceDocumento (IndiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaIvaDelDocumento ADD INDEX IndiceDocumento (IndiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRigheInventario ADD INDEX IndiceInventario (IndiceInventario);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRiba ADD INDEX IndiceDocumento (IndiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaLiquidazioneIva ADD INDEX IndiceDocumento (IndiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaMovimentiAgenti ADD INDEX CodiceAgente (CodiceAgente);"
        g_Comando = g_Comando & "ALTER TABLE TabellaMovimentiAgenti ADD INDEX IndiceDocumento (IndiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDistintaBase ADD INDEX IndiceArticoloComposto (IndiceArticoloComposto);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDistintaBase ADD INDEX CodiceArticoloComposto (CodiceArticoloComposto);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDistintaBase ADD INDEX IndiceArticolo (IndiceArticolo);"
        g_Comando = g_Comando & "ALTER TABLE TabellaAssociataSchedaProduzione ADD INDEX IndiceAssociatoSchedaProduzione (IndiceAssociatoSchedaProduzione);"
        g_Comando = g_Comando & "ALTER TABLE TabellaAssociataSchedaProduzione ADD INDEX IndiceArticolo (IndiceArticolo);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDestinazioniAnagrafica ADD INDEX IndiceAnagrafica (IndiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDestinazioniAnagrafica ADD INDEX CodiceAnagrafica (CodiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDestinazioniAnagrafica ADD INDEX CodiceDestinazione (CodiceDestinazione);"
        g_Comando = g_Comando & "ALTER TABLE TabellaPrimaNota ADD INDEX IndiceAssociatoDocumento (IndiceAssociatoDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaPrimaNota ADD INDEX IndiceAssociatoScadenza (IndiceAssociatoScadenza);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRiferimentiDocumenti ADD INDEX IndiceDocumentoAssociato (IndiceDocumentoAssociato);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRiferimentiDocumenti ADD INDEX IndiceDocumentoRiferimento (IndiceDocumentoRiferimento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDatiAggiuntiviPA ADD INDEX IndiceDocumento (IndiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaFornitoriArticoli ADD INDEX IndiceArticoloAssociatoOK (IndiceArticoloAssociatoOK);"
        g_Comando = g_Comando & "ALTER TABLE TabellaFornitoriArticoli ADD INDEX CodiceArticoloAssociato (CodiceArticoloAssociato);"
        g_Comando = g_Comando & "ALTER TABLE TabellaFornitoriArticoli ADD INDEX IndiceFornitore (IndiceFornitore);"
        g_Comando = g_Comando & "ALTER TABLE TabellaAssociataDatiAggiuntiviPA ADD INDEX IndiceDocumento (IndiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaCodiciFatturaPA ADD INDEX IndiceArticoloAssociato (IndiceArticoloAssociato);"
        g_Comando = g_Comando & "ALTER TABLE TabellaCodiciFatturaPA ADD INDEX CodiceArticoloAssociato (CodiceArticoloAssociato);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRigheSpostamentoArticoli ADD INDEX IndiceSpostamentoArticoli (IndiceSpostamentoArticoli);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRigheSpostamentoArticoli ADD INDEX Codice (Codice);"
        g_Comando = g_Comando & "ALTER TABLE TabellaLotti ADD INDEX IndiceArticoloAssociato (IndiceArticoloAssociato);"
        g_Comando = g_Comando & "ALTER TABLE TabellaLotti ADD INDEX CodiceArticoloAssociato (CodiceArticoloAssociato);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDiarioPresenze ADD INDEX IndiceDipendente (IndiceDipendente);"
        g_Comando = g_Comando & "ALTER TABLE TabellaDiarioPresenze ADD INDEX CodiceDipendente (CodiceDipendente);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRigheAutomezziAziendali ADD INDEX IndiceAutomezzo (IndiceAutomezzo);"
        g_Comando = g_Comando & "ALTER TABLE TabellaGruppiProvvigioniAgenti ADD INDEX IndiceAgente (IndiceAgente);"
        g_Comando = g_Comando & "ALTER TABLE TabellaGruppiProvvigioniAgenti ADD INDEX CodiceAgente (CodiceAgente);"
        g_Comando = g_Comando & "ALTER TABLE TabellaSollecitiPagamenti ADD INDEX IndiceScadenza (IndiceScadenza);"
        g_Comando = g_Comando & "ALTER TABLE TabellaAppuntamenti ADD INDEX IndiceAnagrafica (IndiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaAppuntamenti ADD INDEX IndiceIntervento (IndiceIntervento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaSchedaAssistenza ADD INDEX IndiceAnagrafica (IndiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRigheSchedaAssistenza ADD INDEX IndiceSchedaAssistenza (IndiceSchedaAssistenza);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRigheSchedaAssistenza ADD INDEX Codice (Codice);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRigheSchedaAssistenza ADD INDEX CodiceAnagrafica (CodiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaProgrammazioneInterventi ADD INDEX IndiceAnagrafica (IndiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaProgrammazioneInterventi ADD INDEX IndiceDestinazione (IndiceDestinazione);"
        g_Comando = g_Comando & "ALTER TABLE TabellaInterventiProgrammati ADD INDEX IndiceAnagrafica (IndiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaInterventiProgrammati ADD INDEX IndiceAssociatoProgrammazione (IndiceAssociatoProgrammazione);"
        g_Comando = g_Comando & "ALTER TABLE TabellaInterventiProgrammati ADD INDEX IndiceDestinazione (IndiceDestinazione);"
        g_Comando = g_Comando & "ALTER TABLE TabellaAltriDatiRigheDocumento ADD INDEX IndiceAssociatoDocumento (IndiceAssociatoDocumento);"

        chkProg.CommandText = g_Comando
        chkProg.Connection = ConnessioneDB
        chkProg.ExecuteNonQuery()
        chkProg.Dispose()

        ' The second batch indexes DataDocumento on documents, rows, and article movements, which
        ' helps queries filtered by date range.
        g_Comando = "ALTER TABLE TabellaDocumenti ADD INDEX DataDocumento (DataDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaRighe ADD INDEX DataDocumento (DataDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaMovimentiArticoli ADD INDEX DataDocumento (DataDocumento);"

        chkProg.CommandText = g_Comando
        chkProg.Connection = ConnessioneDB
        chkProg.ExecuteNonQuery()
        chkProg.Dispose()

        ' The third batch indexes the four text fields of the work table TabellaTEMP.
        g_Comando = "ALTER TABLE TabellaTEMP ADD INDEX CampoTEXT1 (CampoTEXT1);"
        g_Comando = g_Comando & "ALTER TABLE TabellaTEMP ADD INDEX CampoTEXT2 (CampoTEXT2);"
        g_Comando = g_Comando & "ALTER TABLE TabellaTEMP ADD INDEX CampoTEXT3 (CampoTEXT3);"
        g_Comando = g_Comando & "ALTER TABLE TabellaTEMP ADD INDEX CampoTEXT4 (CampoTEXT4);"

        chkProg.CommandText = g_Comando
        chkProg.Connection = ConnessioneDB
        chkProg.ExecuteNonQuery()
        chkProg.Dispose()

        ' The fourth batch indexes the customer/supplier code on document rows and the article
        ' code on TabellaArticoli.
        g_Comando = "ALTER TABLE TabellaRighe ADD INDEX CodiceAnagrafica (CodiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaArticoli ADD INDEX Codice (Codice);"

        chkProg.CommandText = g_Comando
        chkProg.Connection = ConnessioneDB
        chkProg.ExecuteNonQuery()
        chkProg.Dispose()


        ' The last batch adds the remaining lookup columns of TabellaMovimentiArticoli:
        ' customer/supplier, document code, customer/supplier index, and article code.
        g_Comando = "ALTER TABLE TabellaMovimentiArticoli ADD INDEX CodiceAnagrafica (CodiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaMovimentiArticoli ADD INDEX CodiceDocumento (CodiceDocumento);"
        g_Comando = g_Comando & "ALTER TABLE TabellaMovimentiArticoli ADD INDEX IndiceAnagrafica (IndiceAnagrafica);"
        g_Comando = g_Comando & "ALTER TABLE TabellaMovimentiArticoli ADD INDEX Codice (Codice);"

        chkProg.CommandText = g_Comando
        chkProg.Connection = ConnessioneDB
        chkProg.ExecuteNonQuery()
        chkProg.Dispose()

        ' Restores normal error raising, so errors after this point are no longer passed over.
        On Error GoTo 0

    End Sub

#End Region

#Region "Creazione Database"
    ''' <summary>
    ''' Creates TabellaImmagini on ConnessioneDB_FILE, but only when the database is flagged
    ''' "DaCreare". Otherwise nothing runs.
    ''' </summary>
    Sub TabellaImmagini()

        ' Any error in building or running the script is passed over. A failed creation therefore
        ' leaves no sign for the caller.
        On Error Resume Next

        Dim chkProg As New MySql.Data.MySqlClient.MySqlCommand
        Dim NomeTabella As String = "TabellaImmagini"

        Dim PreLock As String = ""

        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            ' The table starts with just an unsigned MEDIUMINT auto-increment key Indice, in
            ' latin1. Each remaining column is then added by its own ALTER statement that includes
            ' IF NOT EXISTS.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' With CampoDB this expands to "ALTER TABLE TabellaImmagini ADD COLUMN IF NOT EXISTS
            ' Tipo VARCHAR(256);".
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociato", "LONG", "") & ";"
            ' LONGBINARY maps to LONGTEXT, so ImmagineBase64 holds the image as base64 text.
            ' IndiceAssociato (INT) links the image to its owning record.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImmagineBase64", "LONGBINARY", "") & ";"

            ' All four statements go to the server as one command text.
            chkProg.CommandText = g_Comando
            chkProg.Connection = ConnessioneDB_FILE
            chkProg.ExecuteNonQuery()
            chkProg.Dispose()


        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Creates TabellaAllegati on ConnessioneDB_FILE, in the same way as TabellaImmagini and under
    ''' the same "DaCreare" condition.
    ''' </summary>
    Sub TabellaAllegati()

        On Error Resume Next

        Dim chkProg As New MySql.Data.MySqlClient.MySqlCommand
        Dim NomeTabella As String = "TabellaAllegati"

        Dim PreLock As String = ""


        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            ' The key is the same MEDIUMINT UNSIGNED auto-increment Indice. Its range limits how
            ' many attachments the table can hold.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' The columns describe each attachment: date, owning record, type, name, extension,
            ' size as DOUBLE, and the file content as base64 text in a LONGTEXT column.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociato", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nome", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Estensione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Dimensione", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AllegatoBase64", "LONGBINARY", "") & ";"

            ' All eight statements run as one command. Any error is passed over by the handler set
            ' at the start of this method.
            chkProg.CommandText = g_Comando
            chkProg.Connection = ConnessioneDB_FILE
            chkProg.ExecuteNonQuery()
            chkProg.Dispose()

        End If

        On Error GoTo 0

    End Sub

#End Region

End Class
