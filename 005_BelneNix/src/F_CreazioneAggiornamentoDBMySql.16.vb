' Defines the schema of four MySQL tables through four subs that share one pattern, each acting
' only when the shared flag g_TipoAggiornamentoDatabase equals "DaCreare". Each sub builds in the
' shared field g_Comando a CREATE TABLE IF NOT EXISTS statement that holds only the auto-increment
' key Indice. It then adds one ALTER TABLE ... ADD COLUMN IF NOT EXISTS statement per column, with
' each column fragment produced by CampoDB. The semicolon-separated batch is sent in a single
' ExecuteNonQuery over ConnessioneDBCreazioneDatabase, which must already be open. Every statement
' is conditional, so running a sub again on an existing database adds only the missing columns,
' and errors are swallowed rather than reported.
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the table of per-document VAT lines with 16 columns after Indice, so the batch holds
    ''' 17 statements; Data and DataLiquidazioneIva are its only DATE columns.
    ''' </summary>
    Sub TabellaLiquidazioneIva()
        Dim Transazione As MySql.Data.MySqlClient.MySqlCommand, NomeTabella As String, IndiceDB As Integer

        ' With Resume Next, any runtime error, such as a closed connection or a rejected
        ' statement, skips to the following line, so the sub always returns normally and the
        ' caller gets no sign of failure.
        On Error Resume Next
        Transazione = New MySql.Data.MySqlClient.MySqlCommand
        NomeTabella = "TabellaLiquidazioneIva"

        ' For any other value of the flag no SQL is sent, although the command object has already
        ' been created.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' The table starts with just the key; MEDIUMINT UNSIGNED caps Indice at 16,777,215.
            ' Because of IF NOT EXISTS, an existing table keeps its current engine and charset.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' ADD COLUMN IF NOT EXISTS checks only the column name, so an existing column of
            ' another type is left unchanged; CampoDB receives the name, a type keyword and a
            ' size, which is empty for non-text types and "256" for TEXT ones.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoInterno", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Documento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Numero", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Serie", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cliente", "TEXT", "256") & ";"
            ' Totale and the three VAT amounts are DOUBLE, a binary floating type, so sums of them
            ' can carry small rounding differences.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Totale", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Iva", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IvaADebito", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IvaACredito", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EsigibilitaIva", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoMovimento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataLiquidazioneIva", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SplitPayment", "INTEGER", "") & ";"

            ' g_Comando is shared with the rest of the class and is overwritten on each call; all
            ' statements travel as one command text and run in order, with the CREATE first so the
            ' ALTERs have a table to act on.
            Transazione.CommandText = g_Comando
            Transazione.Connection = ConnessioneDBCreazioneDatabase

            ' A failure partway through the batch raises here and is ignored, which leaves the
            ' earlier statements applied and the later ones not; IndiceDB receives the count that
            ' ExecuteNonQuery reports.
            IndiceDB = Transazione.ExecuteNonQuery
            ' Because of Resume Next, this line is reached even after an error in ExecuteNonQuery,
            ' so the command is released on both paths.
            Transazione.Dispose()
        End If
        ' Restores normal error handling before returning, so the suppression does not outlast
        ' this sub.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds the VAT summary table with 10 columns; Mensile and Trimestrale are INTEGER, while
    ''' Anno, Mese and Trimestre are held as text rather than numbers.
    ''' </summary>
    Sub TabellaRiepilogoIva()
        Dim Transazione As MySql.Data.MySqlClient.MySqlCommand, NomeTabella As String, IndiceDB As Integer

        On Error Resume Next
        Transazione = New MySql.Data.MySqlClient.MySqlCommand
        NomeTabella = "TabellaRiepilogoIva"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Mensile", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Trimestrale", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Anno", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Mese", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Trimestre", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AccontoGiaVersato", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SaldoPrecedenteADebito", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SaldoPrecedenteACredito", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Maggiorazione", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & ";"

            Transazione.CommandText = g_Comando
            Transazione.Connection = ConnessioneDBCreazioneDatabase

            IndiceDB = Transazione.ExecuteNonQuery
            Transazione.Dispose()
        End If
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds the agents table with 6 columns: code, name, commission percentage as DOUBLE, two
    ''' INTEGER columns and the commission type as text.
    ''' </summary>
    Sub TabellaAgenti()
        Dim Transazione As MySql.Data.MySqlClient.MySqlCommand, NomeTabella As String, IndiceDB As Integer

        On Error Resume Next
        Transazione = New MySql.Data.MySqlClient.MySqlCommand
        NomeTabella = "TabellaAgenti"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeProvvigione", "DOUBLE", "") & ";"
            ' Attivo and Predefinito are declared INTEGER, not as a MySQL boolean type.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinito", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoProvvigione", "TEXT", "256") & ";"

            Transazione.CommandText = g_Comando
            Transazione.Connection = ConnessioneDBCreazioneDatabase

            IndiceDB = Transazione.ExecuteNonQuery
            Transazione.Dispose()
        End If
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds the agent movements table with 22 columns in four groups separated by blank lines:
    ''' agent, document, customer and commission. Each row therefore carries descriptive details
    ''' alongside the IndiceDocumento and IndiceAnagrafica keys.
    ''' </summary>
    Sub TabellaMovimentiAgenti()
        Dim Transazione As MySql.Data.MySqlClient.MySqlCommand, NomeTabella As String, IndiceDB As Integer

        On Error Resume Next
        Transazione = New MySql.Data.MySqlClient.MySqlCommand
        NomeTabella = "TabellaMovimentiAgenti"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAgente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneLungaAgente", "TEXT", "256") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDocumento", "TEXT", "256") & ";"
            ' NumeroDocumento is LONG here, while TabellaLiquidazioneIva stores its Numero as
            ' TEXT, so the two tables hold document numbers in different types.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerieDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumento", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneLungaDocumento", "TEXT", "256") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneLungaCliente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Indirizzo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BaseDiCalcolo", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provvigione", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvvigioneMaturata", "DOUBLE", "") & ";"
            ' ProvvigionePagata is INTEGER, unlike the three DOUBLE amounts before it.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvvigionePagata", "INTEGER", "") & ";"

            ' The connection is assigned only after the text is complete; the same shared
            ' connection serves all four subs, so it must stay open for the whole creation run.
            Transazione.CommandText = g_Comando
            Transazione.Connection = ConnessioneDBCreazioneDatabase

            IndiceDB = Transazione.ExecuteNonQuery
            Transazione.Dispose()
        End If
        On Error GoTo 0
    End Sub

End Class
