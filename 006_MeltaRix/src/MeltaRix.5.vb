' Moves data into MySQL tables from other stores and resets bookkeeping tables there. One routine
' writes pending DocumentoBloccato_ entries of TabellaVariabili into TabellaDocumenti and then
' deletes them. Another replaces the MySQL TabellaRiparazioni rows of one PartitaIva with those
' read over OLE DB from SQL Server, and another resets TabellaVersione to a single '0.0.0' row.
' The largest routine copies images and attachments into the file database, turning binary content
' into Base64 text; the sources are the origin connection, a local folder tree or an FTP server.
' The routines expect the class connections ConnessioneDBMySql_Dati, ConnessioneDBMySql_File and
' ConnessioneDBOrigine to be open already, and they use the g_Comando string as scratch command
' text.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

#Region "MODULE"

    ''' <summary>
    ''' Reads the TabellaVariabili rows whose NomeVariabile begins with DocumentoBloccato_. Each
    ''' row's ValoreInteger goes into the DocumentoBloccato column of the TabellaDocumenti row whose
    ''' Indice is the name's suffix, and the variable rows are then deleted so a later call does not
    ''' find them again. Reads and writes all go through ConnessioneDBMySql_Dati.
    ''' </summary>
    Sub RiallineaCampoBloccaDocumento()
        Dim DataReader As MySqlDataReader
        Dim ComandoScrittura As New MySqlCommand
        Dim myQuery_Select As String

        ' left(NomeVariabile,18) takes exactly the length of the 18-character prefix
        ' 'DocumentoBloccato_', so only names that start with it match.
        myQuery_Select = "Select * From TabellaVariabili WHERE left(NomeVariabile,18) = 'DocumentoBloccato_' "
        ComandoScrittura.CommandText = myQuery_Select
        ComandoScrittura.Connection = ConnessioneDBMySql_Dati

        DataReader = ComandoScrittura.ExecuteReader

        Dim myQuery_UpDate As String
        ' The updates for all matching rows are joined into one semicolon-separated script, so
        ' they reach the server in a single ExecuteNonQuery.
        myQuery_UpDate = ""
        If DataReader.HasRows Then
            While DataReader.Read()
                myQuery_UpDate &= "UPDATE TabellaDocumenti SET "
                ' ValoreInteger is concatenated without quotes, so it lands in the SQL as a
                ' numeric literal.
                myQuery_UpDate &= "DocumentoBloccato = " & DataReader.Item("ValoreInteger") & " "
                ' Substring(18) drops the prefix and Val reads the leading number of the rest.
                ' DocumentoBloccato_125 with ValoreInteger 1 gives UPDATE TabellaDocumenti SET
                ' DocumentoBloccato = 1 WHERE Indice = 125; and a suffix with no leading digits
                ' gives Indice = 0.
                myQuery_UpDate &= "WHERE Indice = " & Val(DataReader.Item("NomeVariabile").ToString.Substring(18, DataReader.Item("NomeVariabile").ToString.Length - 18)) & "; "
            End While
        End If
        ' The reader has to be closed here because the same connection runs the update next, and
        ' MySQL Connector refuses a new command while a reader is open on the connection.
        DataReader.Close()

        ' With no matching variables the script stays empty, and neither the update nor the delete
        ' runs.
        If Not myQuery_UpDate = "" Then
            ComandoScrittura.CommandText = myQuery_UpDate
            ComandoScrittura.Connection = ConnessioneDBMySql_Dati
            ComandoScrittura.ExecuteNonQuery()

            ComandoScrittura.Dispose()

            ' The delete runs only after the update batch has returned. If that batch throws, the
            ' exception leaves the method before this point and the variable rows stay in
            ' TabellaVariabili.
            myQuery_UpDate = "DELETE from TabellaVariabili where left(NomeVariabile,18) = 'DocumentoBloccato_';"
            ComandoScrittura.CommandText = myQuery_UpDate
            ComandoScrittura.Connection = ConnessioneDBMySql_Dati
            ComandoScrittura.ExecuteNonQuery()

            ComandoScrittura.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the MySQL copy of TabellaRiparazioni for one PartitaIva with the rows the SQL
    ''' Server database holds for it. The source is read completely and its connection closed before
    ''' the MySQL connection opens. The delete and all inserts then go to MySQL as one script, and a
    ''' Nothing PartitaIvaTMP is treated as an empty string.
    ''' </summary>
    Sub CopiaTabellaRiparazioni(ByVal PartitaIvaTMP As String)
        Dim ConnessioneMySql As New MySqlConnection
        Dim ConnessioneSqlServer As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim ComandoScrittura As New MySqlCommand
        Dim DataReader As OleDbDataReader
        Dim myQuery_Insert As String

        ' The script starts with this delete and is only appended to, so it is never empty and the
        ' If further down always runs. When SQL Server has no rows for the PartitaIva, the MySQL
        ' rows for it are still removed.
        myQuery_Insert = "DELETE from TabellaRiparazioni where PartitaIva = @PartitaIva;"

        ' The sqloledb provider reaches the server named by IPServerPrincipaleSQL. This connection
        ' belongs to the method and is closed once the rows are read.
        ConnessioneSqlServer.ConnectionString() = "provider=sqloledb;Data Source=" + IPServerPrincipaleSQL + ";Initial Catalog=DBGestioneInterventi;User Id=USER_PLACEHOLDER;Password=PASSWORD_PLACEHOLDER;"
        ConnessioneSqlServer.Open()

        ' OLE DB binds parameters by position, so the single ? receives the value added below
        ' whatever name that value is given.
        g_Comando = "Select * FROM TabellaRiparazioni where PartitaIva = ?"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneSqlServer
        Comando.Parameters.AddWithValue("@PartitaIva", If(PartitaIvaTMP, ""))

        DataReader = Comando.ExecuteReader

        If DataReader.HasRows Then
            While DataReader.Read()
                ' Each source row appends one INSERT to the script. Text columns pass through
                ' ConvertiInStringa and are wrapped in quotes, dates pass through
                ' ConvertiInDataEdOraPerDBMySQL, and the order of the values must match this
                ' column list.
                myQuery_Insert = myQuery_Insert & "INSERT INTO TabellaRiparazioni (DataPubblicazione, DataAggiornamento, CodiceLicenza, PartitaIva, IdWeb, IndiceSchedaRiparazione, DescrizioneArticolo, RiparazioneEffettuata, StatoRiparazione, RagioneSociale, Indirizzo, Cap, Comune, Provincia, Riga1, Riga2, Riga3, Email, InviaEmail, ColoraStatoVerde, NomeDatabase) "
                myQuery_Insert = myQuery_Insert & "VALUES ("
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInDataEdOraPerDBMySQL(DataReader.Item("DataPubblicazione")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInDataEdOraPerDBMySQL(DataReader.Item("DataAggiornamento")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("CodiceLicenza")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("PartitaIva")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("IdWeb")) & "', "
                ' IndiceSchedaRiparazione here, and InviaEmail and ColoraStatoVerde below, are
                ' written without quotes, so their source values must render as valid SQL
                ' literals.
                myQuery_Insert = myQuery_Insert & "" & DataReader.Item("IndiceSchedaRiparazione") & ", "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("DescrizioneArticolo")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("RiparazioneEffettuata")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("StatoRiparazione")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("RagioneSociale")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("Indirizzo")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("Cap")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("Comune")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("Provincia")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("Riga1")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("Riga2")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("Riga3")) & "', "
                myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("Email")) & "', "
                myQuery_Insert = myQuery_Insert & "" & DataReader.Item("InviaEmail") & ", "
                myQuery_Insert = myQuery_Insert & "" & DataReader.Item("ColoraStatoVerde") & ", "


                ' A null NomeDatabase is stored as an empty string instead of going through
                ' ConvertiInStringa.
                If Not IsDBNull(DataReader.Item("NomeDatabase")) Then
                    myQuery_Insert = myQuery_Insert & "'" & ConvertiInStringa(DataReader.Item("NomeDatabase")) & "' "
                Else
                    myQuery_Insert = myQuery_Insert & "'' "
                End If
                myQuery_Insert = myQuery_Insert & ");"
            End While
        End If
        DataReader.Close()

        ConnessioneSqlServer.Close()

        ' The target is DB_GestioneInterventi on the MySQL server named by
        ' My.Settings.IPServerMySQLGestioneInterventi, port 3306. This is a new connection,
        ' separate from the class connections.
        ConnessioneMySql.ConnectionString() = "Server=" + My.Settings.IPServerMySQLGestioneInterventi + "; Database=DB_GestioneInterventi;User Id=USER_PLACEHOLDER;Password=PASSWORD_PLACEHOLDER;Port=3306;"
        ConnessioneMySql.Open()

        If Not myQuery_Insert = "" Then
            ComandoScrittura.CommandText = myQuery_Insert
            ComandoScrittura.Connection = ConnessioneMySql
            ' This binds @PartitaIva for the leading DELETE; the INSERT statements carry their
            ' values inline.
            ComandoScrittura.Parameters.AddWithValue("@PartitaIva", If(PartitaIvaTMP, ""))
            ComandoScrittura.ExecuteNonQuery()
            ComandoScrittura.Dispose()
        End If

        ConnessioneMySql.Close()
    End Sub

    ''' <summary>
    ''' Empties TabellaVersione through ConnessioneDBMySql_Dati and leaves one row whose Versione is
    ''' '0.0.0'. The insert must follow the truncate; in the other order the new row would be
    ''' removed as well.
    ''' </summary>
    Sub ResetTabellaVersione()
        Dim ComandoScrittura As New MySqlCommand
        Dim myQuery_Insert As String

        myQuery_Insert = "TRUNCATE TabellaVersione "
        ComandoScrittura.CommandText = myQuery_Insert
        ComandoScrittura.Connection = ConnessioneDBMySql_Dati
        ComandoScrittura.ExecuteNonQuery()

        ComandoScrittura.Dispose()

        myQuery_Insert = "INSERT INTO TabellaVersione (Versione) "
        myQuery_Insert = myQuery_Insert & "VALUES ("
        myQuery_Insert = myQuery_Insert & "'0.0.0'"
        myQuery_Insert = myQuery_Insert & ")"

        ComandoScrittura.CommandText = myQuery_Insert
        ComandoScrittura.Connection = ConnessioneDBMySql_Dati
        ComandoScrittura.ExecuteNonQuery()

        ComandoScrittura.Dispose()
    End Sub

    ''' <summary>
    ''' Copies one named table of images or attachments into ConnessioneDBMySql_File, storing binary
    ''' content as Base64 text. Only one Case runs per call, so the local ComandoScrittura never
    ''' carries parameters over from another branch, and a NomeTabella not listed here does nothing.
    ''' The source reader stays open while rows are written, which works because reads go through
    ''' ConnessioneDBOrigine and writes through a different connection.
    ''' </summary>
    Sub InserisciDatiInMySql_File(ByVal NomeTabella As String)
        Dim Comando As New OleDbCommand
        Dim ComandoScrittura As New MySqlCommand
        Dim DataReader As OleDbDataReader
        Dim myQuery_Insert As String

        Select Case NomeTabella

            Case "TabellaImmagini"

                ' On Error Resume Next covers only this branch, up to On Error GoTo 0. A failing
                ' statement is skipped and execution carries on with the next one, for example one
                ' row's insert, or a null Immagine that cannot be turned into a byte array.
                On Error Resume Next
                ' Each branch that queries the origin keeps only the rows with Indice > 0.
                g_Comando = "Select * FROM " & NomeTabella & " Where Indice > 0 "
                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDBOrigine

                DataReader = Comando.ExecuteReader

                If DataReader.HasRows Then
                    While DataReader.Read()
                        myQuery_Insert = "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64) "
                        myQuery_Insert += "VALUES ("
                        myQuery_Insert = myQuery_Insert & "@Tipo,"
                        myQuery_Insert = myQuery_Insert & "@IndiceAssociato, "
                        ' Tipo and IndiceAssociato travel as parameters, while the image is
                        ' inlined as a quoted literal. Base64 output uses only letters, digits, +,
                        ' / and =, so it contains no quote that would end the literal early.
                        myQuery_Insert = myQuery_Insert & "'" & Convert.ToBase64String(DataReader.Item("Immagine")) & "' "
                        myQuery_Insert += ")"

                        ' The parameters are cleared for each row, so each insert binds only the
                        ' current row's values.
                        ComandoScrittura.Parameters.Clear()
                        ComandoScrittura.Parameters.AddWithValue("@Tipo", DataReader.Item("Tipo"))
                        ComandoScrittura.Parameters.AddWithValue("@IndiceAssociato", DataReader.Item("IndiceAssociato"))
                        ComandoScrittura.CommandText = myQuery_Insert
                        ComandoScrittura.Connection = ConnessioneDBMySql_File
                        ComandoScrittura.ExecuteNonQuery()

                        ComandoScrittura.Dispose()

                        ' DoEvents lets the form repaint and handle input between the rows of a
                        ' long copy.
                        Application.DoEvents()
                    End While
                End If
                DataReader.Close()
                On Error GoTo 0

            ' This branch and the three after it follow one pattern. Each source row becomes a
            ' TabellaImmagini row with a fixed Tipo label and IndiceAssociato 0, with the Base64
            ' image inlined. They bind no parameters and have no error handler, so a failing row
            ' ends the method with an exception.
            Case "TabellaLogoAzienda"

                g_Comando = "Select * FROM " & NomeTabella & " Where Indice > 0 "
                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDBOrigine

                DataReader = Comando.ExecuteReader

                If DataReader.HasRows Then
                    While DataReader.Read()
                        myQuery_Insert = "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64) "
                        myQuery_Insert += "VALUES ("
                        myQuery_Insert += "'LogoAzienda',"
                        myQuery_Insert += "0,"
                        ' The image comes from the LogoAzienda column; the next branch reads a
                        ' column named Immagine, so the source column differs from table to table.
                        myQuery_Insert = myQuery_Insert & "'" & Convert.ToBase64String(DataReader.Item("LogoAzienda")) & "' "
                        myQuery_Insert += ")"

                        ComandoScrittura.CommandText = myQuery_Insert
                        ComandoScrittura.Connection = ConnessioneDBMySql_File
                        ComandoScrittura.ExecuteNonQuery()

                        ComandoScrittura.Dispose()

                        Application.DoEvents()
                    End While
                End If
                DataReader.Close()

            Case "TabellaLogoAziendale"

                g_Comando = "Select * FROM " & NomeTabella & " Where Indice > 0 "
                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDBOrigine

                DataReader = Comando.ExecuteReader

                If DataReader.HasRows Then
                    While DataReader.Read()
                        myQuery_Insert = "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64) "
                        myQuery_Insert += "VALUES ("
                        myQuery_Insert += "'LogoAziendale',"
                        myQuery_Insert += "0,"
                        myQuery_Insert = myQuery_Insert & "'" & Convert.ToBase64String(DataReader.Item("Immagine")) & "' "
                        myQuery_Insert += ")"

                        ComandoScrittura.CommandText = myQuery_Insert
                        ComandoScrittura.Connection = ConnessioneDBMySql_File
                        ComandoScrittura.ExecuteNonQuery()

                        ComandoScrittura.Dispose()

                        Application.DoEvents()
                    End While
                End If
                DataReader.Close()

            Case "TabellaImmagineFinePaginaDocumenti"

                g_Comando = "Select * FROM " & NomeTabella & " Where Indice > 0 "
                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDBOrigine

                DataReader = Comando.ExecuteReader

                If DataReader.HasRows Then
                    While DataReader.Read()
                        myQuery_Insert = "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64) "
                        myQuery_Insert += "VALUES ("
                        myQuery_Insert += "'ImmagineFinePaginaDocumenti',"
                        myQuery_Insert += "0,"
                        ' For the footer tables the source column has the same name as the Tipo
                        ' label: ImmagineFinePaginaDocumenti here and
                        ' ImmagineFinePaginaDocumentiA5 in the A5 branch.
                        myQuery_Insert = myQuery_Insert & "'" & Convert.ToBase64String(DataReader.Item("ImmagineFinePaginaDocumenti")) & "' "
                        myQuery_Insert += ")"

                        ComandoScrittura.CommandText = myQuery_Insert
                        ComandoScrittura.Connection = ConnessioneDBMySql_File
                        ComandoScrittura.ExecuteNonQuery()

                        ComandoScrittura.Dispose()

                        Application.DoEvents()
                    End While
                End If
                DataReader.Close()

            Case "TabellaImmagineFinePaginaDocumentiA5"

                g_Comando = "Select * FROM " & NomeTabella & " Where Indice > 0 "
                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDBOrigine

                DataReader = Comando.ExecuteReader

                If DataReader.HasRows Then
                    While DataReader.Read()
                        myQuery_Insert = "INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64) "
                        myQuery_Insert += "VALUES ("
                        myQuery_Insert += "'ImmagineFinePaginaDocumentiA5',"
                        myQuery_Insert += "0,"
                        myQuery_Insert = myQuery_Insert & "'" & Convert.ToBase64String(DataReader.Item("ImmagineFinePaginaDocumentiA5")) & "' "
                        myQuery_Insert += ")"

                        ComandoScrittura.CommandText = myQuery_Insert
                        ComandoScrittura.Connection = ConnessioneDBMySql_File
                        ComandoScrittura.ExecuteNonQuery()

                        ComandoScrittura.Dispose()

                        Application.DoEvents()
                    End While
                End If
                DataReader.Close()


            ' Where attachments come from depends on TipoDatabase.Text: files next to an Access
            ' database, an FTP download for each origin row, or the AllegatoBase64 column of the
            ' origin. Any other TipoDatabase value copies nothing.
            Case "TabellaAllegati"
                Select Case TipoDatabase.Text
                    Case "MS Access"

                        ' Nothing is copied unless the database file exists and an Allegati folder
                        ' sits in the same directory.
                        If System.IO.File.Exists(PercorsoDatabaseMSAccess.Text) Then
                            If System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(PercorsoDatabaseMSAccess.Text) + "\Allegati") Then
                                Dim cartelleEstensioni() As String
                                ' The expected layout is Allegati\<type>\<index>\<files>. With
                                ' C:\Dati\db.mdb, the file C:\Dati\Allegati\Foto\125\a.jpg becomes
                                ' Tipo Foto, IndiceAssociato 125, Nome a.jpg, Estensione .jpg.
                                ' Files lying directly in Allegati or in a type folder are not
                                ' read.
                                cartelleEstensioni = System.IO.Directory.GetDirectories(System.IO.Path.GetDirectoryName(PercorsoDatabaseMSAccess.Text) + "\Allegati")
                                Dim cartellaRow As String
                                Dim cartellaTipi() As String
                                Dim cartellaOmogeneo As String

                                For Each cartellaRow In cartelleEstensioni ' array di cartelle estensione

                                    Dim Estensione As String = System.IO.Path.GetFileName(cartellaRow)
                                    Dim FotoOFile As String
                                    Dim fileEntries() As String
                                    Dim fileRecord As System.IO.FileInfo
                                    Dim fileLenght As Double

                                    cartellaTipi = System.IO.Directory.GetDirectories(cartellaRow)
                                    For Each cartellaOmogeneo In cartellaTipi

                                        FotoOFile = System.IO.Path.GetFileName(cartellaOmogeneo)

                                        ' GetFiles lists only this folder, so files in any deeper
                                        ' subfolder are ignored.
                                        fileEntries = System.IO.Directory.GetFiles(cartellaOmogeneo)

                                        Dim Strfile As String


                                        For Each Strfile In fileEntries

                                            Dim NomeFileLocale As String = Strfile

                                            ' The existence check covers a file removed after the
                                            ' listing. Empty files are skipped, so this branch
                                            ' never stores a zero-byte attachment.
                                            If System.IO.File.Exists(NomeFileLocale) Then
                                                fileRecord = My.Computer.FileSystem.GetFileInfo(NomeFileLocale)
                                                fileLenght = fileRecord.Length
                                                If fileLenght > 0 Then

                                                    myQuery_Insert = "INSERT INTO TabellaAllegati (Data, IndiceAssociato, Tipo, Nome, Estensione, Dimensione, AllegatoBase64) "
                                                    myQuery_Insert += "VALUES ("
                                                    myQuery_Insert += "@Data, @IndiceAssociato, @Tipo, @Nome, @Estensione, @Dimensione, @AllegatoBase64"
                                                    myQuery_Insert += ")"

                                                    ComandoScrittura.Parameters.Clear()
                                                    ' These files bring no stored date, so the row takes
                                                    ' today's date. IndiceAssociato is the folder name
                                                    ' as text and Dimensione is the byte length.
                                                    ComandoScrittura.Parameters.AddWithValue("@Data", ConvertiInDataEdOraPerDBMySQL(DateValue(Now.Date)))
                                                    ComandoScrittura.Parameters.AddWithValue("@IndiceAssociato", FotoOFile)
                                                    ComandoScrittura.Parameters.AddWithValue("@Tipo", Estensione)
                                                    ComandoScrittura.Parameters.AddWithValue("@Nome", fileRecord.Name)
                                                    ComandoScrittura.Parameters.AddWithValue("@Estensione", fileRecord.Extension)
                                                    ComandoScrittura.Parameters.AddWithValue("@Dimensione", fileLenght)
                                                    ' ConvertiFileInBase64 supplies the content, which
                                                    ' is passed as a parameter like the other values.
                                                    ComandoScrittura.Parameters.AddWithValue("@AllegatoBase64", ConvertiFileInBase64(NomeFileLocale))
                                                    ComandoScrittura.CommandText = myQuery_Insert
                                                    ComandoScrittura.Connection = ConnessioneDBMySql_File
                                                    ComandoScrittura.ExecuteNonQuery()

                                                    ComandoScrittura.Dispose()

                                                End If
                                            End If

                                            Application.DoEvents()

                                        Next

                                    Next

                                Next

                            End If
                        End If

                    ' In this branch the origin rows hold only metadata, and each file is fetched
                    ' from the FTP server named by My.Settings.IPServerFTP.
                    Case "in Cloud"

                        g_Comando = "Select * FROM TabellaAllegati Where Indice > 0 "
                        Comando.CommandText = g_Comando
                        Comando.Connection = ConnessioneDBOrigine

                        DataReader = Comando.ExecuteReader

                        If DataReader.HasRows Then
                            While DataReader.Read()

                                Dim ContenutoBASE64ALLEGATO As String = ""

                                ' The form title shows the IndiceAssociato/Nome being processed,
                                ' as progress.
                                Me.Text = "MeltaRix  -  v1 " & DataReader.Item("IndiceAssociato") & "/" & DataReader.Item("Nome")

                                ' The remote path is
                                ' /WFLG_<CloudCode>/<Tipo>/<IndiceAssociato>/<Nome>. For example,
                                ' CloudCode AB12, Tipo Foto, IndiceAssociato 125 and Nome a.jpg
                                ' give /WFLG_AB12/Foto/125/a.jpg.
                                ContenutoBASE64ALLEGATO = ScaricaETrasformaAllegatoInBase64("ftp://" & My.Settings.IPServerFTP & "/WFLG_" & CloudCode.Text & "/" & DataReader.Item("Tipo") & "/" & DataReader.Item("IndiceAssociato") & "/" & DataReader.Item("Nome"))
                                ' An empty result from ScaricaETrasformaAllegatoInBase64 skips the
                                ' row, so no attachment with empty content is inserted.
                                If Not ContenutoBASE64ALLEGATO = "" Then

                                    myQuery_Insert = "INSERT INTO TabellaAllegati (Data, IndiceAssociato, Tipo, Nome, Estensione, Dimensione, AllegatoBase64) "
                                    myQuery_Insert += "VALUES ("
                                    myQuery_Insert += "@Data, @IndiceAssociato, @Tipo, @Nome, @Estensione, @Dimensione, @AllegatoBase64"
                                    myQuery_Insert += ")"

                                    ComandoScrittura.Parameters.Clear()
                                    ' Here the date, extension and size come from the origin row,
                                    ' not from the downloaded file.
                                    ComandoScrittura.Parameters.AddWithValue("@Data", ConvertiInDataEdOraPerDBMySQL(DataReader.Item("Data")))
                                    ComandoScrittura.Parameters.AddWithValue("@IndiceAssociato", DataReader.Item("IndiceAssociato"))
                                    ComandoScrittura.Parameters.AddWithValue("@Tipo", DataReader.Item("Tipo"))
                                    ComandoScrittura.Parameters.AddWithValue("@Nome", DataReader.Item("Nome"))
                                    ComandoScrittura.Parameters.AddWithValue("@Estensione", DataReader.Item("Estensione"))
                                    ComandoScrittura.Parameters.AddWithValue("@Dimensione", DataReader.Item("Dimensione"))
                                    ComandoScrittura.Parameters.AddWithValue("@AllegatoBase64", ContenutoBASE64ALLEGATO)
                                    ComandoScrittura.CommandText = myQuery_Insert
                                    ComandoScrittura.Connection = ConnessioneDBMySql_File
                                    ComandoScrittura.ExecuteNonQuery()

                                    ComandoScrittura.Dispose()

                                End If

                                Application.DoEvents()

                            End While
                        End If
                        DataReader.Close()


                    Case "SQL Server"

                        ' This origin already stores AllegatoBase64, so rows are copied as they
                        ' are, with only the date reformatted by ConvertiInDataEdOraPerDBMySQL.
                        g_Comando = "Select * FROM TabellaAllegati Where Indice > 0 "
                        Comando.CommandText = g_Comando
                        Comando.Connection = ConnessioneDBOrigine

                        DataReader = Comando.ExecuteReader

                        If DataReader.HasRows Then
                            While DataReader.Read()
                                myQuery_Insert = "INSERT INTO TabellaAllegati (Data, IndiceAssociato, Tipo, Nome, Estensione, Dimensione, AllegatoBase64) "
                                myQuery_Insert += "VALUES ("
                                myQuery_Insert += "@Data, @IndiceAssociato, @Tipo, @Nome, @Estensione, @Dimensione, @AllegatoBase64"
                                myQuery_Insert += ")"

                                ComandoScrittura.Parameters.Clear()
                                ComandoScrittura.Parameters.AddWithValue("@Data", ConvertiInDataEdOraPerDBMySQL(DataReader.Item("Data")))
                                ComandoScrittura.Parameters.AddWithValue("@IndiceAssociato", DataReader.Item("IndiceAssociato"))
                                ComandoScrittura.Parameters.AddWithValue("@Tipo", DataReader.Item("Tipo"))
                                ComandoScrittura.Parameters.AddWithValue("@Nome", DataReader.Item("Nome"))
                                ComandoScrittura.Parameters.AddWithValue("@Estensione", DataReader.Item("Estensione"))
                                ComandoScrittura.Parameters.AddWithValue("@Dimensione", DataReader.Item("Dimensione"))
                                ComandoScrittura.Parameters.AddWithValue("@AllegatoBase64", DataReader.Item("AllegatoBase64"))
                                ComandoScrittura.CommandText = myQuery_Insert
                                ComandoScrittura.Connection = ConnessioneDBMySql_File
                                ComandoScrittura.ExecuteNonQuery()

                                ComandoScrittura.Dispose()

                                Application.DoEvents()

                            End While
                        End If
                        DataReader.Close()

                End Select

        End Select


    End Sub
#End Region


End Class
