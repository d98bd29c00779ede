' Saves the warehouse table edited on this form. It rebuilds the TabellaMagazzini rows from twenty
' slots of controls, marks articles for each active warehouse, recomputes every article's total
' quantity and records a default warehouse in a per-user ini file. All database work goes into one
' semicolon-separated SQL string, sent once through the shared ConnessioneDB, so the delete,
' inserts and updates run in the order they are written. The ini writes and the flags on
' F_PrimoAvvio run only after that call returns. ColonnaMagazzino turns a warehouse code into a
' quoted column name for the article updates.
Imports MySql.Data.MySqlClient
Partial Public Class F_TabellaMagazzini
    Inherits Form

    ''' <summary>
    ''' Builds the whole save as one SQL text from slots 01 to 20, runs it, then writes the default
    ''' warehouse to the ini file. Each slot is a Codice, Descrizione and Attivo control triple plus
    ''' a Predefinito check box. Slot 01 is handled apart from the others, both in the table rows
    ''' and in the quantity sum.
    ''' </summary>
    Private Sub Salva_Click(sender As Object, e As EventArgs) Handles Salva.Click
        Dim Comando As New MySqlCommand
        ' The save goes on as soon as ControllaCampi returns; nothing here reads a result from it,
        ' so only an exception thrown inside it would stop the SQL from being built and run.
        ControllaCampi()
        ' The delete comes first in the same batch, so the table is rebuilt from the form on every
        ' save. Only rows with Indice above 0 are removed. Slot 01 is inserted even when its
        ' Attivo box is clear, because Boolean.GetHashCode yields 1 for True and 0 for False,
        ' which stores Attivo as 1 or 0.
        Dim Sql As String = "DELETE From TabellaMagazzini Where Indice > 0; " _
            & "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino01.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino01.Text) & "'," _
            & AttivoMagazzino01.Checked.GetHashCode & ");"
        ' Slots 02 to 20 are written only when checked, so an unchecked slot's row stays deleted
        ' rather than being saved as inactive. Inside this branch Checked is True, so GetHashCode
        ' always writes Attivo as 1 here.
        If AttivoMagazzino02.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino02.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino02.Text) & "'," _
            & AttivoMagazzino02.Checked.GetHashCode & ");"
            ' Sets the article flag column of this warehouse to 1 only where it is still NULL, so
            ' values already stored, such as 0, are kept. The column name comes from the code
            ' typed in the slot, not from the slot number: code "02" gives `Magazzino02`. That
            ' column must already exist in TabellaArticoli, or the batch fails at this statement.
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino02.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino02.Text) & " IS NULL; "
        End If
        ' Each further slot repeats the same insert and flag update. The statements join the batch
        ' in slot order, so an earlier slot's row is inserted before a later one's.
        If AttivoMagazzino03.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino03.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino03.Text) & "'," _
            & AttivoMagazzino03.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino03.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino03.Text) & " IS NULL; "
        End If
        If AttivoMagazzino04.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino04.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino04.Text) & "'," _
            & AttivoMagazzino04.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino04.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino04.Text) & " IS NULL; "
        End If
        If AttivoMagazzino05.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino05.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino05.Text) & "'," _
            & AttivoMagazzino05.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino05.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino05.Text) & " IS NULL; "
        End If
        If AttivoMagazzino06.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino06.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino06.Text) & "'," _
            & AttivoMagazzino06.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino06.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino06.Text) & " IS NULL; "
        End If
        If AttivoMagazzino07.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino07.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino07.Text) & "'," _
            & AttivoMagazzino07.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino07.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino07.Text) & " IS NULL; "
        End If
        If AttivoMagazzino08.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino08.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino08.Text) & "'," _
            & AttivoMagazzino08.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino08.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino08.Text) & " IS NULL; "
        End If
        If AttivoMagazzino09.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino09.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino09.Text) & "'," _
            & AttivoMagazzino09.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino09.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino09.Text) & " IS NULL; "
        End If
        If AttivoMagazzino10.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino10.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino10.Text) & "'," _
            & AttivoMagazzino10.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino10.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino10.Text) & " IS NULL; "
        End If
        If AttivoMagazzino11.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino11.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino11.Text) & "'," _
            & AttivoMagazzino11.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino11.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino11.Text) & " IS NULL; "
        End If
        If AttivoMagazzino12.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino12.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino12.Text) & "'," _
            & AttivoMagazzino12.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino12.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino12.Text) & " IS NULL; "
        End If
        If AttivoMagazzino13.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino13.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino13.Text) & "'," _
            & AttivoMagazzino13.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino13.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino13.Text) & " IS NULL; "
        End If
        If AttivoMagazzino14.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino14.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino14.Text) & "'," _
            & AttivoMagazzino14.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino14.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino14.Text) & " IS NULL; "
        End If
        If AttivoMagazzino15.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino15.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino15.Text) & "'," _
            & AttivoMagazzino15.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino15.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino15.Text) & " IS NULL; "
        End If
        If AttivoMagazzino16.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino16.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino16.Text) & "'," _
            & AttivoMagazzino16.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino16.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino16.Text) & " IS NULL; "
        End If
        If AttivoMagazzino17.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino17.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino17.Text) & "'," _
            & AttivoMagazzino17.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino17.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino17.Text) & " IS NULL; "
        End If
        If AttivoMagazzino18.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino18.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino18.Text) & "'," _
            & AttivoMagazzino18.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino18.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino18.Text) & " IS NULL; "
        End If
        If AttivoMagazzino19.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino19.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino19.Text) & "'," _
            & AttivoMagazzino19.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino19.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino19.Text) & " IS NULL; "
        End If
        ' Slot 20 is the last one. A new slot would need its own block here, its own term in the
        ' quantity sum below and its own Predefinito check further down.
        If AttivoMagazzino20.Checked Then
            Sql += "INSERT INTO TabellaMagazzini (Codice, Descrizione, Attivo) VALUES ('" _
            & ConvertiInStringa(CodiceMagazzino20.Text) & "','" _
            & ConvertiInStringa(DescrizioneMagazzino20.Text) & "'," _
            & AttivoMagazzino20.Checked.GetHashCode & ");"
            Sql += "UPDATE TabellaArticoli SET " & ColonnaMagazzino(CodiceMagazzino20.Text) & " = 1 WHERE " _
            & ColonnaMagazzino(CodiceMagazzino20.Text) & " IS NULL; "
        End If
        ' A warehouse with no stock holds NULL, so each term counts as 0 and a zero total is stored as
        ' NULL, as AggiornaSaldoArticolo does.
        Sql += "UPDATE TabellaArticoli SET Qta = NULLIF(IFNULL(QtaMagazzino01, 0) "
        ' Unlike the flag update, the quantity columns are named by slot number, and only active
        ' slots add a term. Example with slots 01 and 03 active, and an article holding
        ' QtaMagazzino01 = 5, QtaMagazzino02 = 7, QtaMagazzino03 = NULL: the expression becomes
        ' NULLIF(IFNULL(QtaMagazzino01, 0) + IFNULL(QtaMagazzino03, 0) , 0), giving 5 + 0 = 5. The
        ' 7 in inactive slot 02 is left out.
        If AttivoMagazzino02.Checked Then Sql += "+ IFNULL(QtaMagazzino02, 0) "
        If AttivoMagazzino03.Checked Then Sql += "+ IFNULL(QtaMagazzino03, 0) "
        If AttivoMagazzino04.Checked Then Sql += "+ IFNULL(QtaMagazzino04, 0) "
        If AttivoMagazzino05.Checked Then Sql += "+ IFNULL(QtaMagazzino05, 0) "
        If AttivoMagazzino06.Checked Then Sql += "+ IFNULL(QtaMagazzino06, 0) "
        If AttivoMagazzino07.Checked Then Sql += "+ IFNULL(QtaMagazzino07, 0) "
        If AttivoMagazzino08.Checked Then Sql += "+ IFNULL(QtaMagazzino08, 0) "
        If AttivoMagazzino09.Checked Then Sql += "+ IFNULL(QtaMagazzino09, 0) "
        If AttivoMagazzino10.Checked Then Sql += "+ IFNULL(QtaMagazzino10, 0) "
        If AttivoMagazzino11.Checked Then Sql += "+ IFNULL(QtaMagazzino11, 0) "
        If AttivoMagazzino12.Checked Then Sql += "+ IFNULL(QtaMagazzino12, 0) "
        If AttivoMagazzino13.Checked Then Sql += "+ IFNULL(QtaMagazzino13, 0) "
        If AttivoMagazzino14.Checked Then Sql += "+ IFNULL(QtaMagazzino14, 0) "
        If AttivoMagazzino15.Checked Then Sql += "+ IFNULL(QtaMagazzino15, 0) "
        If AttivoMagazzino16.Checked Then Sql += "+ IFNULL(QtaMagazzino16, 0) "
        If AttivoMagazzino17.Checked Then Sql += "+ IFNULL(QtaMagazzino17, 0) "
        If AttivoMagazzino18.Checked Then Sql += "+ IFNULL(QtaMagazzino18, 0) "
        If AttivoMagazzino19.Checked Then Sql += "+ IFNULL(QtaMagazzino19, 0) "
        If AttivoMagazzino20.Checked Then Sql += "+ IFNULL(QtaMagazzino20, 0) "

        ' The ", 0);" closes the NULLIF opened above, so the sum and its zero test stay one
        ' expression. The two strings from StringaScriviValoreAggiornamentoDB, for "Articoli" and
        ' "Configurazioni", are appended after the quantity update, so they run last in the same
        ' command text.
        Comando.CommandText = Sql & ", 0);" & StringaScriviValoreAggiornamentoDB("Articoli", False) _
            & StringaScriviValoreAggiornamentoDB("Configurazioni", False)
        ' ConnessioneDB is shared and must already be open. Connector/NET refuses to execute a
        ' command on a closed connection.
        Comando.Connection = ConnessioneDB
        ' If any statement in the batch raises an error, the exception leaves this handler here.
        ' The ini writes and the F_PrimoAvvio flags below are then skipped.
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' A slot becomes the default only if its Predefinito box and its Attivo box are both
        ' checked. Slot 01's row is saved even when inactive, but it is not stored as default
        ' then. When several qualifying boxes are checked, each later pair overwrites the same two
        ' keys, so the highest-numbered slot wins.
        If Predefinito1.Checked And AttivoMagazzino01.Checked Then
            ' The ini file sits under the current user's application data folder in a BelneNix
            ' subfolder, and the section is g_NomeDatabase, so each database keeps its own
            ' default. Both the code and the description are written, and the two keys are always
            ' updated as a pair.
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino01.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino01.Text, False)
        End If
        If Predefinito2.Checked And AttivoMagazzino02.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino02.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino02.Text, False)
        End If
        If Predefinito3.Checked And AttivoMagazzino03.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino03.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino03.Text, False)
        End If
        If Predefinito4.Checked And AttivoMagazzino04.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino04.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino04.Text, False)
        End If
        If Predefinito5.Checked And AttivoMagazzino05.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino05.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino05.Text, False)
        End If
        If Predefinito6.Checked And AttivoMagazzino06.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino06.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino06.Text, False)
        End If
        If Predefinito7.Checked And AttivoMagazzino07.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino07.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino07.Text, False)
        End If
        If Predefinito8.Checked And AttivoMagazzino08.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino08.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino08.Text, False)
        End If
        If Predefinito9.Checked And AttivoMagazzino09.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino09.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino09.Text, False)
        End If
        If Predefinito10.Checked And AttivoMagazzino10.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino10.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino10.Text, False)
        End If
        If Predefinito11.Checked And AttivoMagazzino11.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino11.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino11.Text, False)
        End If
        If Predefinito12.Checked And AttivoMagazzino12.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino12.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino12.Text, False)
        End If
        If Predefinito13.Checked And AttivoMagazzino13.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino13.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino13.Text, False)
        End If
        If Predefinito14.Checked And AttivoMagazzino14.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino14.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino14.Text, False)
        End If
        If Predefinito15.Checked And AttivoMagazzino15.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino15.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino15.Text, False)
        End If
        If Predefinito16.Checked And AttivoMagazzino16.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino16.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino16.Text, False)
        End If
        If Predefinito17.Checked And AttivoMagazzino17.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino17.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino17.Text, False)
        End If
        If Predefinito18.Checked And AttivoMagazzino18.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino18.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino18.Text, False)
        End If
        If Predefinito19.Checked And AttivoMagazzino19.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino19.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino19.Text, False)
        End If
        ' If no slot qualifies, neither key is written. Whatever default the ini file already held
        ' is kept, even if that warehouse was just deactivated.
        If Predefinito20.Checked And AttivoMagazzino20.Checked Then
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", CodiceMagazzino20.Text, False)
            ScriviSuIni(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, g_NomeDatabase, "MagazzinoPredefinito", DescrizioneMagazzino20.Text, False)
        End If

        ' Both flags on the F_PrimoAvvio default instance are raised only after the database batch
        ' and the ini writes have finished.
        F_PrimoAvvio.AggiornaSituazioneMagazziniInActivated = True
        F_PrimoAvvio.CaricaParametriInActivated = True
        ' The message form is shown modeless through its default instance, so this handler returns
        ' at once without waiting for it to close.
        F_MsgBox.Show()

    End Sub

    ''' <summary>
    ''' Wraps a warehouse code in MySQL backtick quoting to form an article column name. Any
    ''' backtick inside the code is doubled, so the quoted name cannot end early: code "03" gives
    ''' `Magazzino03`, and a`b gives `Magazzinoa``b`.
    ''' </summary>
    Private Shared Function ColonnaMagazzino(codice As String) As String
        Return "`Magazzino" & codice.Replace("`", "``") & "`"
    End Function
End Class
