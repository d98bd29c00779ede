' Creates or extends the MySQL tables the form keeps its data in, one Sub per table, and each Sub
' can be run again on a database that already has its table. Every Sub follows the same path: it
' writes a CREATE TABLE IF NOT EXISTS into the shared field g_Comando, appends one ALTER TABLE ...
' ADD COLUMN IF NOT EXISTS per column using the column text from CampoDB, then runs the whole
' batch once on ConnessioneDBMySql_Dati. That connection must already be open when a Sub is
' called. Errors are swallowed, so the caller gets no sign of a failed run. A click handler at the
' end enables groups of controls when a text box matches a fixed string.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Math

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ensures the table of company data exists, with the columns for the company itself, its
    ''' permanent establishment, its fiscal representative, two payment reason codes and contact
    ''' details; it returns nothing and reports no outcome.
    ''' </summary>
    Sub TabellaDatiAziendaliFE()

        ' With Resume Next, a failure on any line, including ExecuteNonQuery on a closed
        ' connection or a rejected statement, moves on to the next line, so the Sub always returns
        ' normally.
        On Error Resume Next

        ' A local command built fresh on each call, so nothing leaks between the table Subs except
        ' the text left in g_Comando.
        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaDatiAziendaliFE"

        ' The CREATE must open the batch because every following ALTER names this table. Indice is
        ' an unsigned MEDIUMINT, so auto-numbered keys run from 1 up to 16,777,215. The latin1
        ' charset means text outside that character set cannot be stored as typed.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' ADD COLUMN IF NOT EXISTS makes each step a no-op when the column is already there, so
        ' existing rows and data are kept and only missing columns are appended. CampoDB receives
        ' the column name, a type keyword and a size string, which stays empty for non-text types.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PersonaGiuridica", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PersonaFisica", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IDPaeseCedente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IDCodiceCedente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DenominazioneCedente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCedente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CognomeCedente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RegimeFiscaleCedente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoAmministrazione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoCedente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapCedente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneCedente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NazioneCedente", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoStabileOrganizzazione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapStabileOrganizzazione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneStabileOrganizzazione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NazioneStabileOrganizzazione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ufficio", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroREA", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapitaleSociale", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SocioUnico", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InLiquidazione", "INTEGER", "") & ";"

        ' The flag and identity columns for the fiscal representative follow the same shape as the
        ' columns for the company above.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PersonaGiuridicaRappresentanteFiscale", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PersonaFisicaRappresentanteFiscale", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IDPaeseRappresentanteFiscale", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IDCodiceRappresentanteFiscale", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DenominazioneRappresentanteFiscale", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeRappresentanteFiscale", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CognomeRappresentanteFiscale", "TEXT", "256") & ";"

        ' Art73 is stored as an INTEGER like the other yes/no style columns, next to the two
        ' payment reason codes kept as text.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Art73", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCausalePagamentoRitenuta", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCausalePagamentoEnasarco", "TEXT", "256") & ";"

        ' New columns go after the existing ones, so on an older table they land at the end
        ' whatever order they have here.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Telefono", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Email", "TEXT", "256") & ";"

        ' The whole semicolon-separated batch goes to the server in one call, so it depends on the
        ' connection accepting several statements in one command.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        ' Because Resume Next continues after a failed ExecuteNonQuery, Dispose is still reached
        ' on the error path.
        Comando.Dispose()

        ' Turns the Resume Next handler off again before the Sub ends.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Ensures the electronic-invoice tracking table exists, with an identifier column and a status
    ''' column, both stored as text.
    ''' </summary>
    Sub TabellaFattureElettroniche()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaFattureElettroniche"

        ' Plain assignment, not concatenation, discards whatever an earlier Sub left in the shared
        ' g_Comando.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IdSdi", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' Ensures the production table exists: one row per date and order, with entry and exit values,
    ''' square metres, hours and minutes for up to three shifts, plus totals, format, status and a
    ''' customer reference.
    ''' </summary>
    Sub TabellaLavorazioniLorvoTia()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        'Commessa
        'Data
        'Entrata turno 1
        'Uscita turno 1
        'MQ turno 1

        'Entrata turno 2
        'Uscita turno 2
        'MQ turno 2

        'Entrata turno 3
        'Uscita turno 3

        'MQ Totale

        NomeTabella = "TabellaLavorazioniLorvoTia"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' Data is a DATE column, while the entry and exit values use the LONG type keyword, so a
        ' time of day is kept as a number rather than a date value.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Commessa", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EntrataTurno1", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UscitaTurno1", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQProdottiTurno1", "DOUBLE", "") & ";"

        ' Worked time is kept as separate hour and minute columns for each shift. Nothing in this
        ' Sub fills or checks them.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OreLavorateTurno1", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MinutiLavoratiTurno1", "LONG", "") & ";"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EntrataTurno2", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UscitaTurno2", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQProdottiTurno2", "DOUBLE", "") & ";"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OreLavorateTurno2", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MinutiLavoratiTurno2", "LONG", "") & ";"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EntrataTurno3", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UscitaTurno3", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQProdottiTurno3", "DOUBLE", "") & ";"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OreLavorateTurno3", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MinutiLavoratiTurno3", "LONG", "") & ";"

        ' MQTotali is just a stored column; this code computes nothing from the three shift
        ' columns.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQTotali", "DOUBLE", "") & ";"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Formato", "TEXT", "256") & ";"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"

        ' The customer is kept both by index and by code and name, so the name stays readable even
        ' without a join.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"


        ' Same single-batch run as the other table Subs; an error in it is ignored.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Ensures the order-tracking table exists with a text identifier and a text status, in the
    ''' same shape as the electronic-invoice table.
    ''' </summary>
    Sub TabellaOrdiniNSO()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaOrdiniNSO"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Id", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Ensures the print table exists, holding a description line and a bold flag per row.
    ''' </summary>
    Sub TabellaStampa()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaStampa"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"
        ' Grassetto is an INTEGER used as a flag, like the other INTEGER flag columns in this
        ' file.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Grassetto", "INTEGER", "") & ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Ensures the key/value table exists, where one named variable can hold a value in any of
    ''' several typed columns.
    ''' </summary>
    Sub TabellaVariabiliKEY()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaVariabiliKEY"

        ' The primary key is the variable name itself, up to 100 characters, so each name can have
        ' one row only; inserting a second row with the same name fails.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (NomeVariabile VARCHAR(100) NOT NULL , PRIMARY KEY (NomeVariabile)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreString", "TEXT", "256") & ";"
        ' Each type gets its own column, so a reader has to pick the column matching the type that
        ' was written.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreMemo", "MEMO", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreInteger", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreDate", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreLong", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreDouble", "DOUBLE", "") & ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Ensures the table that records database updates exists, keyed by type, with a write
    ''' timestamp and a text value.
    ''' </summary>
    Sub TabellaAggiornamentoDB()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaAggiornamentoDB"

        ' Tipo is the primary key, up to 50 characters, so each type keeps a single row that has
        ' to be updated rather than inserted again.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Tipo VARCHAR(50) NOT NULL , PRIMARY KEY (Tipo)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' DATETIME keeps the time of day, unlike the DATE columns used elsewhere in this file.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataScrittura", "DATETIME", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Valore", "TEXT", "256") & ";"


        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Enables the locked parts of the form when the typed text matches a fixed string. On any
    ''' other text it does nothing and shows no message.
    ''' </summary>
    Private Sub Sblocca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sblocca.Click
        ' The match is exact and case-sensitive under the default string comparison.
        If PasswordSoftware.Text = "PASSWORD_PLACEHOLDER" Then
            ' The box is cleared only on a match, so the matching text does not stay on screen.
            PasswordSoftware.Text = ""
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox8.Enabled = True
            ' GroupBox7 is disabled while the others are enabled, so the unlock swaps which part
            ' of the form can be used. Nothing in this handler reverses it.
            GroupBox7.Enabled = False
        End If
    End Sub

End Class
