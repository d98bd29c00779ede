' Creates or extends two database tables on the data connection: one for warehouse records and one
' for the column settings of named registry-import configurations. Each method builds a script in
' the shared g_Comando string. The script starts with CREATE TABLE IF NOT EXISTS and adds one
' ALTER TABLE ADD COLUMN IF NOT EXISTS per field, and it is then sent as a single command. Because
' every statement is conditional, the methods can be called again on an existing database and only
' add the columns it lacks.
Imports System.Drawing.Printing
Imports System.Math
Imports MySql
Imports MySql.Data
Imports MySql.Data.MySqlClient


Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The table starts with only the auto-increment Indice key, so an existing table that lacks
    ''' later fields, such as Nazione or Riga1 to Riga3, gains them on the next run.
    ''' </summary>
    Public Sub TabellaMagazzini()
        ' Every error, including one from a closed connection or a rejected statement, is skipped,
        ' so the caller gets no sign that the schema was not applied.
        On Error Resume Next
        Dim cmd As New MySqlCommand
        Dim SqlTable As String
        SqlTable = "TabellaMagazzini"

        ' Assigning instead of appending discards whatever earlier code left in g_Comando. CampoDB
        ' turns a name, type and length into each column definition.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & SqlTable & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' Codice
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"

        ' Descrizione
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"

        ' Attivo
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"

        ' Denominazione
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Denominazione", "TEXT", "256") & ";"

        ' Indirizzo
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Indirizzo", "TEXT", "256") & ";"

        ' Cap
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & ";"

        ' Comune
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & ";"

        ' Provincia
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & ";"

        ' Referente
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Referente", "TEXT", "256") & ";"

        ' Telefono
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Telefono", "TEXT", "256") & ";"

        ' Note
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Note", "MEMO", "") & ";"

        ' Predefinito
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinito", "INTEGER", "") & ";"


        ' Nazione
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nazione", "TEXT", "256") & ";"

        ' Riga1
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga1", "TEXT", "256") & ";"

        ' Riga2
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga2", "TEXT", "256") & ";"

        ' Riga3
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga3", "TEXT", "256") & ";"


        ' The semicolon-separated script goes out in one ExecuteNonQuery call, so the connection
        ' must accept several statements per command.
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDBMySql_Dati
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Its columns are a type, a configuration name, a column number and a value, built with the
    ''' same create-then-extend pattern.
    ''' </summary>
    Public Sub TabellaConfigurazioniImportazioniAnagrafiche()
        On Error Resume Next
        Dim cmd As New MySqlCommand
        Dim SqlTable As String
        SqlTable = "TabellaConfigurazioniImportazioniAnagrafiche"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & SqlTable & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoImportazione", "TEXT", "256") & ";"

        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeConfigurazione", "TEXT", "256") & ";"

        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroColonna", "INTEGER", "") & ";"

        g_Comando = g_Comando & "ALTER TABLE " & SqlTable & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreColonna", "TEXT", "256") & ";"


        ' This is the same single-batch execution as above, and g_Comando still holds this script
        ' afterwards.
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDBMySql_Dati
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        On Error GoTo 0
    End Sub

End Class
