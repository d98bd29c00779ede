' Provides shared data helpers for the program. Three functions run MySQL queries on the shared
' ConnessioneDB connection: one totals the rows of the tables loaded at startup, one counts
' connections, and one reads the change markers. Each of them reads a single result and closes its
' reader before returning, because a MySQL connection allows only one open reader at a time. The
' change markers in TabellaAggiornamentoDB are random values kept in the g_Valore…AggiornamentoDB
' globals: StringaScriviValoreAggiornamentoDB writes them and LeggiValoriAggiornamentoDB reloads
' them. The rest converts files to and from Base64, resizes bitmaps, and looks up payment
' descriptions in the in-memory DataSetGenericoDiAppoggio.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.IO.Ports
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports BelneNix.My
Imports MySql.Data
Imports System.Web.Services.Protocols
Imports ActiveReports
Imports ActiveReports.Document
Imports System.Data.Common
Imports System.Math
Imports System.Security.Cryptography.X509Certificates
Imports zxc = ZXing

Partial Module FunzioniGenerali

    ''' <summary>
    ''' Returns the sum of row counts over eighteen startup tables in a single round trip. Rows that
    ''' are inactive, or that fail a table's flag filter, are not counted.
    ''' </summary>
    Public Function ContaRecordTotaliTabelleDaCaricareInDatasetAllAvvio() As Integer

        Dim SQL_CMD_Appoggio As New MySqlCommand
        Dim sSQL As String
        Dim SQL_Lettore_Appoggio As MySqlDataReader
        Dim nNumeroTotaleRecordTabelleDataSetAllAvvio As Integer = 0


        ' Each subquery is one COUNT(*) row, so the comma cross join always gives exactly one row
        ' with eighteen columns. TabellaAnagrafiche is counted twice, once for active carriers and
        ' once for all active rows, and TabellaArticoli is also counted twice, so the same record
        ' can add to two columns. Example: 4 active carriers among 50 active records add 54.
        sSQL = "SELECT t1.num as Variabili, " &
                      "t2.num as UM, " &
                      "t3.num as IVA, " &
                      "t4.num as Pagamenti, " &
                      "t5.num as Banche, " &
                      "t6.num as DicitureDocumenti," &
                      "t7.num as Magazzini, " &
                      "t8.num as MassimaliEnasarco, " &
                      "t9.num as TipologieDiarioPresenze," &
                      "t10.num as Agenti, " &
                      "t11.num as ArticoliCheNonMovimentano, " &
                      "t12.num as TipologieDocumenti," &
                      "t13.num as Vettori, " &
                      "t14.num as Automezzi, " &
                      "t15.num as Commesse," &
                      "t16.num as Anagrafiche, " &
                      "t17.num as Articoli, " &
                      "t18.num as DestinazioniAnagrafica " &
                      "FROM (SELECT COUNT(*) as num FROM TabellaVariabili) t1, " &
                            "(SELECT COUNT(*) as num FROM TabellaUM Where Attiva = 1) t2, " &
                            "(SELECT COUNT(*) as num FROM TabellaIva Where Attiva = 1) t3, " &
                            "(SELECT COUNT(*) as num FROM TabellaPagamenti Where Attivo = 1) t4, " &
                            "(SELECT COUNT(*) as num FROM TabellaBanche Where Attiva = 1) t5, " &
                            "(SELECT COUNT(*) as num FROM TabellaDicitureDocumenti Where Attiva = 1) t6, " &
                            "(SELECT COUNT(*) as num FROM TabellaMagazzini) t7, " &
                            "(SELECT COUNT(*) as num FROM TabellaMassimaliEnasarco) t8, " &
                            "(SELECT COUNT(*) as num FROM TabellaTipologieDiarioPresenze) t9, " &
                            "(SELECT COUNT(*) as num FROM TabellaAgenti) t10, " &
                            "(SELECT COUNT(*) as num FROM TabellaArticoli Where NonMovimentaMagazzino = 1) t11, " &
                            "(SELECT COUNT(*) as num FROM TabellaTipiDiDocumenti) t12, " &
                            "(SELECT COUNT(*) as num FROM TabellaAnagrafiche where Vettore = 1 and Attiva = 1) t13, " &
                            "(SELECT COUNT(*) as num FROM TabellaAutomezzi Where Attivo = 1) t14, " &
                            "(SELECT COUNT(*) as num FROM TabellaCommesse Where Attiva = 1) t15, " &
                            "(SELECT COUNT(*) as num FROM TabellaAnagrafiche Where Attiva = 1) t16, " &
                            "(SELECT COUNT(*) as num FROM TabellaArticoli Where ArticoloAttivo = 1) t17, " &
                            "(SELECT COUNT(*) as num FROM TabellaDestinazioniAnagrafica) t18 "

        SQL_CMD_Appoggio.CommandText = sSQL
        SQL_CMD_Appoggio.Connection = ConnessioneDB
        SQL_Lettore_Appoggio = SQL_CMD_Appoggio.ExecuteReader
        ' The HasRows guard leaves the total at 0 when no row comes back. Each column comes back
        ' as an Object and is added by late binding. A sum past Integer's range raises an overflow
        ' when it is assigned back.
        If SQL_Lettore_Appoggio.HasRows Then
            SQL_Lettore_Appoggio.Read()
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("Variabili")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("UM")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("IVA")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("Pagamenti")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("Banche")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("DicitureDocumenti")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("Magazzini")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("MassimaliEnasarco")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("TipologieDiarioPresenze")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("Agenti")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("ArticoliCheNonMovimentano")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("TipologieDocumenti")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("Vettori")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("Automezzi")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("Commesse")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("Anagrafiche")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("Articoli")
            nNumeroTotaleRecordTabelleDataSetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio + SQL_Lettore_Appoggio("DestinazioniAnagrafica")
        End If
        SQL_Lettore_Appoggio.Close()

        ContaRecordTotaliTabelleDaCaricareInDatasetAllAvvio = nNumeroTotaleRecordTabelleDataSetAllAvvio

    End Function

    ''' <summary>
    ''' Returns an empty string when the path does not exist. Otherwise it loads the whole file into
    ''' memory at once and encodes it, so the result is about four thirds of the file's size.
    ''' </summary>
    Public Function ConvertiFileInBase64(ByVal PercorsoFile As String) As String

        Dim BufferAppoggio() As Byte = Nothing
        Dim StringaReturn As String

        StringaReturn = ""

        If IO.File.Exists(PercorsoFile) = True Then

            BufferAppoggio = My.Computer.FileSystem.ReadAllBytes(PercorsoFile)

            StringaReturn = Convert.ToBase64String(BufferAppoggio)

        End If

        ConvertiFileInBase64 = StringaReturn
    End Function

    ''' <summary>
    ''' A Nothing argument also takes this branch, because VB's string "=" treats Nothing as "". The
    ''' caller then gets Nothing rather than an empty array. Text that is not valid Base64 makes
    ''' Convert.FromBase64String throw a FormatException.
    ''' </summary>
    Public Function ConvertiBase64InByte(ByVal FileBase64 As String) As Byte()
        Dim BufferAppoggio() As Byte = Nothing
        If FileBase64 = "" Then
            ConvertiBase64InByte = Nothing
            Exit Function
        End If
        Return Convert.FromBase64String(FileBase64)
    End Function

    ''' <summary>
    ''' With MantieniProporzioniOriginali set, both target sides are replaced by the original sides
    ''' times the smaller of the two scale factors, so the image fits inside the requested box.
    ''' Without it, the image is stretched to exactly Dimensione_X by Dimensione_Y.
    ''' </summary>
    Public Function RidimensionaImmagine(ByVal Immagine As System.Drawing.Bitmap, ByVal Dimensione_X As Integer, ByVal Dimensione_Y As Integer, ByVal MantieniProporzioniOriginali As Boolean) As System.Drawing.Bitmap

        Dim newImage As System.Drawing.Image
        Dim OriginalHeight As Integer
        Dim OriginalWidth As Integer
        Dim Proporzione As Single
        Dim PercentualeDimensioneX As Single
        Dim PercentualeDimensioneY As Single
        Dim GraficaTMP As System.Drawing.Graphics
        Dim bMantieniProporzioniOriginali As Boolean

        bMantieniProporzioniOriginali = MantieniProporzioniOriginali

        If bMantieniProporzioniOriginali = True Then

            OriginalWidth = Immagine.Width
            OriginalHeight = Immagine.Height
            PercentualeDimensioneX = CType(Dimensione_X, Single) / CType(OriginalWidth, Single)
            PercentualeDimensioneY = CType(Dimensione_Y, Single) / CType(OriginalHeight, Single)

            ' Example: an 800×600 image into 400×400 gives X = 0.5 and Y ≈ 0.667. The smaller
            ' factor, 0.5, wins, so the result is 400×300. Converting a Single to Integer rounds
            ' half to even.
            If PercentualeDimensioneY < PercentualeDimensioneX Then
                Proporzione = PercentualeDimensioneY
            Else
                Proporzione = PercentualeDimensioneX
            End If

            Dimensione_X = CType(OriginalWidth * Proporzione, Integer)
            Dimensione_Y = CType(OriginalHeight * Proporzione, Integer)

        End If

        ' A computed side of 0 makes the Bitmap constructor throw an ArgumentException, for
        ' example with a very wide and thin source.
        newImage = New System.Drawing.Bitmap(Dimensione_X, Dimensione_Y)

        GraficaTMP = Graphics.FromImage(newImage)

        Using GraficaTMP
            With GraficaTMP
                .InterpolationMode = InterpolationMode.Bicubic
                .DrawImage(Immagine, 0, 0, Dimensione_X, Dimensione_Y)
            End With
        End Using

        ' The source bitmap is disposed here, so the caller must use only the returned one.
        ' Setting the ByVal parameter to Nothing affects only this local copy.
        Immagine.Dispose()
        Immagine = Nothing

        RidimensionaImmagine = newImage

    End Function

    ''' <summary>
    ''' Counts the processlist sessions whose current database is g_NomeDatabase. The query runs on
    ''' ConnessioneDB, which is itself one of those sessions when it uses that database, so one is
    ''' subtracted. With no other client, the result is 0.
    ''' </summary>
    Public Function NumeroConnessioniAttivesuDB() As Integer
        Dim SQL_CMD_Appoggio As New MySqlCommand
        Dim sSQL As String
        Dim SQL_Lettore_Appoggio As MySqlDataReader
        Dim nNumeroConnessioni As Integer = 0

        sSQL = "select COUNT(*) as Connessioni from information_schema.processlist where db = @NomeDatabase"

        SQL_CMD_Appoggio.CommandText = sSQL
        SQL_CMD_Appoggio.Connection = ConnessioneDB
        SQL_CMD_Appoggio.Parameters.AddWithValue("@NomeDatabase", g_NomeDatabase)

        SQL_Lettore_Appoggio = SQL_CMD_Appoggio.ExecuteReader
        If SQL_Lettore_Appoggio.HasRows Then
            SQL_Lettore_Appoggio.Read()
            ' Val parses the count through its text form, and CInt then narrows it to Integer.
            nNumeroConnessioni = CInt(Val(SQL_Lettore_Appoggio("Connessioni"))) - 1
        End If
        SQL_Lettore_Appoggio.Close()

        NumeroConnessioniAttivesuDB = nNumeroConnessioni
    End Function

    ''' <summary>
    ''' Builds a REPLACE INTO statement that stamps TipoTMP with the current time and a new random
    ''' value. It returns the SQL so that the caller can run it inside its own batch, or it executes
    ''' the statement at once when ScriviDirettamenteSuDB is True.
    ''' </summary>
    Public Function StringaScriviValoreAggiornamentoDB(ByVal TipoTMP As String, ByVal ScriviDirettamenteSuDB As Boolean) As String
        Dim SQL_CMD_Appoggio As New MySqlCommand
        Dim sSQL As String = ""
        Dim rnd As New System.Random
        Dim NuovoValoreTMP As String = ""

        rnd = Nothing
        rnd = New System.Random

        sSQL = ""
        ' Random.Next excludes its upper bound, so the value runs from 1 to 99999. It is stored as
        ' text in both the SQL and the globals.
        NuovoValoreTMP = rnd.Next(1, 100000)

        sSQL = sSQL & "REPLACE INTO TabellaAggiornamentoDB (Tipo, DataScrittura, Valore) "
        sSQL = sSQL & "VALUES ('" & TipoTMP & "', '" & ConvertiInDataEdOraPerDBMySQL(Now) & "', '" & NuovoValoreTMP & "');"

        ' The matching global is updated even when nothing is written here. The local marker then
        ' already equals what the returned SQL will write. Types other than these three update no
        ' global.
        Select Case TipoTMP
            Case "Configurazioni"
                g_ValoreConfigurazioniAggiornamentoDB = NuovoValoreTMP
            Case "Articoli"
                g_ValoreArticoliAggiornamentoDB = NuovoValoreTMP
            Case "Anagrafiche"
                g_ValoreAnagraficheAggiornamentoDB = NuovoValoreTMP
        End Select

        If ScriviDirettamenteSuDB = True Then
            SQL_CMD_Appoggio.CommandText = sSQL
            SQL_CMD_Appoggio.Connection = ConnessioneDB
            SQL_CMD_Appoggio.ExecuteNonQuery()
            SQL_CMD_Appoggio.Dispose()
            SQL_CMD_Appoggio = Nothing
        End If

        StringaScriviValoreAggiornamentoDB = sSQL

    End Function

    ''' <summary>
    ''' Copies the Valore column of each marker row into the global for its Tipo, and rows of any
    ''' other Tipo are ignored. If a Tipo appeared in several rows, the last row read would win. A
    ''' global keeps its old value when its row is missing.
    ''' </summary>
    Public Sub LeggiValoriAggiornamentoDB()
        Dim SQL_CMD_Appoggio As New MySqlCommand
        Dim SQL_LETTORE_Appoggio As MySqlDataReader
        Dim sSQL As String

        sSQL = " SELECT * FROM TabellaAggiornamentoDB "

        SQL_CMD_Appoggio.CommandText = sSQL
        SQL_CMD_Appoggio.Connection = ConnessioneDB

        SQL_LETTORE_Appoggio = SQL_CMD_Appoggio.ExecuteReader
        If SQL_LETTORE_Appoggio.HasRows Then
            Do While SQL_LETTORE_Appoggio.Read

                If SQL_LETTORE_Appoggio("Tipo") = "Configurazioni" Then
                    g_ValoreConfigurazioniAggiornamentoDB = SQL_LETTORE_Appoggio("Valore")
                End If
                If SQL_LETTORE_Appoggio("Tipo") = "Anagrafiche" Then
                    g_ValoreAnagraficheAggiornamentoDB = SQL_LETTORE_Appoggio("Valore")
                End If
                If SQL_LETTORE_Appoggio("Tipo") = "Articoli" Then
                    g_ValoreArticoliAggiornamentoDB = SQL_LETTORE_Appoggio("Valore")
                End If

            Loop
        End If
        SQL_LETTORE_Appoggio.Close()

    End Sub

    ''' <summary>
    ''' Searches the in-memory TabellaPagamenti of DataSetGenericoDiAppoggio, not the database, so
    ''' it sees only what was loaded there. The filter's string comparison follows the table's
    ''' CaseSensitive setting, which is False by default, so "Contanti" would match "contanti".
    ''' </summary>
    Public Function EsistenzaDescrizioneMetodoDiPagamento(ByVal DescrizioneTMP As String) As Boolean

        Dim dr As DataRow()
        Dim nNumeroCorrispondenze As Integer = 0
        Dim D_EsistenzaDescrizioneMetodoDiPagamento As Boolean = False

        dr = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Select("Descrizione = '" & ConvertiInStringa(DescrizioneTMP) & "'")

        ' Any match, including duplicates, gives True; no match gives False.
        nNumeroCorrispondenze = dr.Count
        If nNumeroCorrispondenze > 0 Then
            D_EsistenzaDescrizioneMetodoDiPagamento = True
        End If

        Return D_EsistenzaDescrizioneMetodoDiPagamento

    End Function

End Module
