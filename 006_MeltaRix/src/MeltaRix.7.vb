' Copies per-warehouse stock from the source connection ConnessioneDBOrigine into the MySQL
' connection ConnessioneDBMySql_Dati, in two phases inside one form method that must run in order.
' The first phase runs a grouped query, whose SQL dialect depends on TipoDatabase. It walks the
' rows with a control break on the article code, collecting sixty local variables and flushing
' them into an in-memory DataTable each time the code changes. The source reader is closed before
' the second phase starts. The second phase turns each buffered row into an UPDATE statement and
' collects the statements and their code parameters in one reused MySqlCommand. It executes that
' command every hundred rows and once more for the last partial group, and advances ProgressBar1
' once per row.
Imports MySql.Data

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads stock per article and warehouse from the source database and folds each article's rows
    ''' into one DataTable row. It then writes quantity and active flag for warehouses 01 to 20 into
    ''' the MySQL TabellaArticoli, one UPDATE per article, sent in batches of 100. Only the rows of
    ''' codes in TabellaArticoli are read, each once even when the code stands twice there; articles
    ''' with no row in TabellaMagazziniAssociataArticoli keep their MySQL values. Codes missing from
    ''' the MySQL table match no UPDATE and are not inserted.
    ''' </summary>
    Public Sub InserisciGiacenzeMagazzini()

        ' Runs the single grouped SELECT against ConnessioneDBOrigine. It is used once, only to
        ' open the reader dr, and takes no parameters because the query text contains no values
        ' from outside.
        Dim comm As New OleDb.OleDbCommand
        ' One command object serves every MySQL batch. Its Parameters collection gains one
        ' @CodiceN entry per article and is cleared right after each ExecuteNonQuery, so the text
        ' and parameters of one batch never mix with those of the next.
        Dim commMySQL As New MySqlClient.MySqlCommand
        ' Buffer holding one row per article. It is filled completely while the source reader is
        ' open and only read afterwards. The UPDATE loop walks it by index, so its row count also
        ' fixes the size of the last, partial batch.
        Dim TabellaGiacenzeArticoli As New DataTable
        ' Forward-only reader over the grouped result. Rows must be consumed in the order the
        ' query delivers them, which is what the control break on the article code relies on.
        Dim dr As OleDb.OleDbDataReader

        ' Code of the article whose warehouses are being collected. The empty string means no row
        ' has been read yet, which stops the first row from flushing an article that does not
        ' exist.
        Dim CodiceArticoloInCorso As String

        ' Each string holds the warehouse code, for example "05", once a row for that warehouse
        ' has been seen for the current article, and stays "" otherwise. It ends up in the CMnn
        ' column of the buffered row as a presence marker, never as a quantity.
        Dim QtaMagazzino01 As String
        Dim QtaMagazzino02 As String
        Dim QtaMagazzino03 As String
        Dim QtaMagazzino04 As String
        Dim QtaMagazzino05 As String
        Dim QtaMagazzino06 As String
        Dim QtaMagazzino07 As String
        Dim QtaMagazzino08 As String
        Dim QtaMagazzino09 As String
        Dim QtaMagazzino10 As String
        Dim QtaMagazzino11 As String
        Dim QtaMagazzino12 As String
        Dim QtaMagazzino13 As String
        Dim QtaMagazzino14 As String
        Dim QtaMagazzino15 As String
        Dim QtaMagazzino16 As String
        Dim QtaMagazzino17 As String
        Dim QtaMagazzino18 As String
        Dim QtaMagazzino19 As String
        Dim QtaMagazzino20 As String

        ' Summed quantity per warehouse for the current article, as returned by ConvertiInNumero.
        ' A warehouse with no row keeps 0, which later makes its MySQL quantity Null.
        Dim QtaMagazzino01Val As Double
        Dim QtaMagazzino02Val As Double
        Dim QtaMagazzino03Val As Double
        Dim QtaMagazzino04Val As Double
        Dim QtaMagazzino05Val As Double
        Dim QtaMagazzino06Val As Double
        Dim QtaMagazzino07Val As Double
        Dim QtaMagazzino08Val As Double
        Dim QtaMagazzino09Val As Double
        Dim QtaMagazzino10Val As Double
        Dim QtaMagazzino11Val As Double
        Dim QtaMagazzino12Val As Double
        Dim QtaMagazzino13Val As Double
        Dim QtaMagazzino14Val As Double
        Dim QtaMagazzino15Val As Double
        Dim QtaMagazzino16Val As Double
        Dim QtaMagazzino17Val As Double
        Dim QtaMagazzino18Val As Double
        Dim QtaMagazzino19Val As Double
        Dim QtaMagazzino20Val As Double

        ' Active flag text exactly as the reader returns it. It is turned into a number with Val
        ' only when the row is added to the buffer, so "" for an absent warehouse becomes 0 there.
        Dim Magazzino01Attivo As String
        Dim Magazzino02Attivo As String
        Dim Magazzino03Attivo As String
        Dim Magazzino04Attivo As String
        Dim Magazzino05Attivo As String
        Dim Magazzino06Attivo As String
        Dim Magazzino07Attivo As String
        Dim Magazzino08Attivo As String
        Dim Magazzino09Attivo As String
        Dim Magazzino10Attivo As String
        Dim Magazzino11Attivo As String
        Dim Magazzino12Attivo As String
        Dim Magazzino13Attivo As String
        Dim Magazzino14Attivo As String
        Dim Magazzino15Attivo As String
        Dim Magazzino16Attivo As String
        Dim Magazzino17Attivo As String
        Dim Magazzino18Attivo As String
        Dim Magazzino19Attivo As String
        Dim Magazzino20Attivo As String

        ' Text of the pending batch: up to 100 UPDATE statements, each closed by "; ". It is
        ' emptied after every execution so no statement is ever sent twice.
        Dim ComandoSQL As String = ""

        ' Position inside the current batch. It also names the code parameter (@Codice0, @Codice1,
        ' ...) and restarts at 0 after each execution, which works only because Parameters.Clear
        ' runs at that same moment.
        Dim NumeroRecordPerComando As Int32 = 0

        ' Count of articles processed across all batches. It decides when a full batch of 100 is
        ' due and when the last partial batch is complete; unlike the per-batch counter it is
        ' never reset.
        Dim ContatoreGenerale As Int32 = 0

        With TabellaGiacenzeArticoli

            ' Column order matters because both Rows.Add calls below are positional and pass 61
            ' values in this order: the code, then the 20 CM markers, the 20 QM quantities and the
            ' 20 flags. Inserting or moving a column would shift every value after it.
            .TableName = "TabellaGiacenzeArticoli"

            ' The article code later becomes the value of the WHERE parameter, taken through
            ' ToString.
            .Columns.Add("CodiceArticolo", System.Type.GetType("System.String"))

            ' CMnn holds either the warehouse code marker or "", as set by the locals above.
            .Columns.Add("CM01", System.Type.GetType("System.String"))
            .Columns.Add("CM02", System.Type.GetType("System.String"))
            .Columns.Add("CM03", System.Type.GetType("System.String"))
            .Columns.Add("CM04", System.Type.GetType("System.String"))
            .Columns.Add("CM05", System.Type.GetType("System.String"))
            .Columns.Add("CM06", System.Type.GetType("System.String"))
            .Columns.Add("CM07", System.Type.GetType("System.String"))
            .Columns.Add("CM08", System.Type.GetType("System.String"))
            .Columns.Add("CM09", System.Type.GetType("System.String"))
            .Columns.Add("CM10", System.Type.GetType("System.String"))
            .Columns.Add("CM11", System.Type.GetType("System.String"))
            .Columns.Add("CM12", System.Type.GetType("System.String"))
            .Columns.Add("CM13", System.Type.GetType("System.String"))
            .Columns.Add("CM14", System.Type.GetType("System.String"))
            .Columns.Add("CM15", System.Type.GetType("System.String"))
            .Columns.Add("CM16", System.Type.GetType("System.String"))
            .Columns.Add("CM17", System.Type.GetType("System.String"))
            .Columns.Add("CM18", System.Type.GetType("System.String"))
            .Columns.Add("CM19", System.Type.GetType("System.String"))
            .Columns.Add("CM20", System.Type.GetType("System.String"))

            ' QMnn receives Double values from the locals. The DataTable converts them to Decimal
            ' when the row is added, and the UPDATE loop later formats them with Str.
            .Columns.Add("QM01", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM02", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM03", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM04", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM05", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM06", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM07", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM08", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM09", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM10", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM11", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM12", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM13", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM14", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM15", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM16", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM17", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM18", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM19", System.Type.GetType("System.Decimal"))
            .Columns.Add("QM20", System.Type.GetType("System.Decimal"))

            ' Flags are stored as Int16 after Val has converted the reader text to a Double. A
            ' converted value outside the Int16 range cannot be stored in these columns.
            .Columns.Add("Magazzino01Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino02Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino03Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino04Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino05Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino06Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino07Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino08Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino09Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino10Attivo", System.Type.GetType("System.Int16"))

            .Columns.Add("Magazzino11Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino12Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino13Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino14Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino15Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino16Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino17Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino18Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino19Attivo", System.Type.GetType("System.Int16"))
            .Columns.Add("Magazzino20Attivo", System.Type.GetType("System.Int16"))

        End With

        ' Grouped query text. Both variants return the same column names, so the reading loop
        ' below does not depend on which one ran.
        Dim ComandoSqlArticoli As String

        ' Only the exact text "MS Access" selects the FIRST/IIF dialect. Any other value of
        ' TipoDatabase, including an empty one, gets the MIN/CASE variant.
        If TipoDatabase.Text = "MS Access" Then
            ' Returns one row per article and warehouse pair. SUM adds all source rows of the
            ' pair, and IIF puts that sum only in the QM column of the pair's own warehouse,
            ' leaving the other nineteen at 0; the flag columns work the same way with '0'.
            ' Example: article A with two rows in warehouse 03 of Qta 4 and 6 gives one row with
            ' CodiceMagazzino '03', QM03 = 10 and every other QM 0. ORDER BY keeps all rows of an
            ' article together.
            ComandoSqlArticoli = "Select FIRST(CodiceArticoloAssociato) as Codice, FIRST(CodiceMagazzino) as CodiceMagazzino, FIRST(TabellaMagazziniAssociataArticoli.Attivo) as Attivo, " &
                                          "IIF(CodiceMagazzino = '01', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM01, " &
                                          "IIF(CodiceMagazzino = '02', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM02, " &
                                          "IIF(CodiceMagazzino = '03', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM03, " &
                                          "IIF(CodiceMagazzino = '04', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM04, " &
                                          "IIF(CodiceMagazzino = '05', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM05, " &
                                          "IIF(CodiceMagazzino = '06', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM06, " &
                                          "IIF(CodiceMagazzino = '07', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM07, " &
                                          "IIF(CodiceMagazzino = '08', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM08, " &
                                          "IIF(CodiceMagazzino = '09', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM09, " &
                                          "IIF(CodiceMagazzino = '10', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM10, " &
                                          "IIF(CodiceMagazzino = '11', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM11, " &
                                          "IIF(CodiceMagazzino = '12', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM12, " &
                                          "IIF(CodiceMagazzino = '13', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM13, " &
                                          "IIF(CodiceMagazzino = '14', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM14, " &
                                          "IIF(CodiceMagazzino = '15', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM15, " &
                                          "IIF(CodiceMagazzino = '16', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM16, " &
                                          "IIF(CodiceMagazzino = '17', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM17, " &
                                          "IIF(CodiceMagazzino = '18', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM18, " &
                                          "IIF(CodiceMagazzino = '19', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM19, " &
                                          "IIF(CodiceMagazzino = '20', SUM(TabellaMagazziniAssociataArticoli.Qta), 0) as QM20, " &
                                          "IIF(CodiceMagazzino = '01', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino01Attivo, " &
                                          "IIF(CodiceMagazzino = '02', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino02Attivo, " &
                                          "IIF(CodiceMagazzino = '03', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino03Attivo, " &
                                          "IIF(CodiceMagazzino = '04', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino04Attivo, " &
                                          "IIF(CodiceMagazzino = '05', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino05Attivo, " &
                                          "IIF(CodiceMagazzino = '06', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino06Attivo, " &
                                          "IIF(CodiceMagazzino = '07', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino07Attivo, " &
                                          "IIF(CodiceMagazzino = '08', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino08Attivo, " &
                                          "IIF(CodiceMagazzino = '09', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino09Attivo, " &
                                          "IIF(CodiceMagazzino = '10', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino10Attivo, " &
                                          "IIF(CodiceMagazzino = '11', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino11Attivo, " &
                                          "IIF(CodiceMagazzino = '12', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino12Attivo, " &
                                          "IIF(CodiceMagazzino = '13', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino13Attivo, " &
                                          "IIF(CodiceMagazzino = '14', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino14Attivo, " &
                                          "IIF(CodiceMagazzino = '15', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino15Attivo, " &
                                          "IIF(CodiceMagazzino = '16', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino16Attivo, " &
                                          "IIF(CodiceMagazzino = '17', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino17Attivo, " &
                                          "IIF(CodiceMagazzino = '18', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino18Attivo, " &
                                          "IIF(CodiceMagazzino = '19', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino19Attivo, " &
                                          "IIF(CodiceMagazzino = '20', FIRST(TabellaMagazziniAssociataArticoli.Attivo), '0') as Magazzino20Attivo " &
                                          "FROM TabellaMagazziniAssociataArticoli WHERE CodiceArticoloAssociato IN (SELECT Codice FROM TabellaArticoli) " &
                                          "GROUP BY CodiceArticoloAssociato, CodiceMagazzino " &
                                          "ORDER BY CodiceArticoloAssociato "
        Else
            ' Same shape in CASE syntax. MIN over the code and warehouse columns just returns the
            ' grouped value, since every row of a group shares it. For the flag, MIN returns the
            ' smallest value in the group, so flags 1 and 0 on two rows of the same pair yield 0,
            ' while the other variant takes FIRST of the group.
            ComandoSqlArticoli = "Select MIN(CodiceArticoloAssociato) as Codice, MIN(CodiceMagazzino) as CodiceMagazzino, MIN(TabellaMagazziniAssociataArticoli.Attivo) as Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '01' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM01, " &
                                          "(CASE WHEN CodiceMagazzino = '02' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM02, " &
                                          "(CASE WHEN CodiceMagazzino = '03' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM03, " &
                                          "(CASE WHEN CodiceMagazzino = '04' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM04, " &
                                          "(CASE WHEN CodiceMagazzino = '05' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM05, " &
                                          "(CASE WHEN CodiceMagazzino = '06' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM06, " &
                                          "(CASE WHEN CodiceMagazzino = '07' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM07, " &
                                          "(CASE WHEN CodiceMagazzino = '08' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM08, " &
                                          "(CASE WHEN CodiceMagazzino = '09' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM09, " &
                                          "(CASE WHEN CodiceMagazzino = '10' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM10, " &
                                          "(CASE WHEN CodiceMagazzino = '11' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM11, " &
                                          "(CASE WHEN CodiceMagazzino = '12' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM12, " &
                                          "(CASE WHEN CodiceMagazzino = '13' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM13, " &
                                          "(CASE WHEN CodiceMagazzino = '14' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM14, " &
                                          "(CASE WHEN CodiceMagazzino = '15' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM15, " &
                                          "(CASE WHEN CodiceMagazzino = '16' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM16, " &
                                          "(CASE WHEN CodiceMagazzino = '17' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM17, " &
                                          "(CASE WHEN CodiceMagazzino = '18' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM18, " &
                                          "(CASE WHEN CodiceMagazzino = '19' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM19, " &
                                          "(CASE WHEN CodiceMagazzino = '20' THEN SUM(TabellaMagazziniAssociataArticoli.Qta) ELSE 0 END) as QM20, " &
                                          "(CASE WHEN CodiceMagazzino = '01' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino01Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '02' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino02Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '03' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino03Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '04' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino04Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '05' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino05Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '06' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino06Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '07' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino07Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '08' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino08Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '09' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino09Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '10' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino10Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '11' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino11Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '12' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino12Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '13' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino13Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '14' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino14Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '15' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino15Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '16' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino16Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '17' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino17Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '18' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino18Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '19' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino19Attivo, " &
                                          "(CASE WHEN CodiceMagazzino = '20' THEN MIN(TabellaMagazziniAssociataArticoli.Attivo) ELSE '0' END) as Magazzino20Attivo " &
                                          "FROM TabellaMagazziniAssociataArticoli WHERE CodiceArticoloAssociato IN (SELECT Codice FROM TabellaArticoli) " &
                                          "GROUP BY CodiceArticoloAssociato, CodiceMagazzino " &
                                          "ORDER BY CodiceArticoloAssociato "
        End If

        comm.CommandText = ComandoSqlArticoli

        ' The command must use the same connection that holds TabellaArticoli, because the
        ' subquery in the WHERE clause reads it there.
        comm.Connection = ConnessioneDBOrigine

        ' ExecuteReader needs ConnessioneDBOrigine to be open already. The reader stays open over
        ' the whole collecting loop and is closed only after the last article is flushed.
        dr = comm.ExecuteReader

        ' Start values for the first article. The identical reset inside the loop repeats them at
        ' every change of article.
        QtaMagazzino01 = ""
        QtaMagazzino02 = ""
        QtaMagazzino03 = ""
        QtaMagazzino04 = ""
        QtaMagazzino05 = ""
        QtaMagazzino06 = ""
        QtaMagazzino07 = ""
        QtaMagazzino08 = ""
        QtaMagazzino09 = ""
        QtaMagazzino10 = ""
        QtaMagazzino11 = ""
        QtaMagazzino12 = ""
        QtaMagazzino13 = ""
        QtaMagazzino14 = ""
        QtaMagazzino15 = ""
        QtaMagazzino16 = ""
        QtaMagazzino17 = ""
        QtaMagazzino18 = ""
        QtaMagazzino19 = ""
        QtaMagazzino20 = ""

        ' Quantities start at 0 so a warehouse without rows reaches the buffer as zero, not as an
        ' unset value.
        QtaMagazzino01Val = 0
        QtaMagazzino02Val = 0
        QtaMagazzino03Val = 0
        QtaMagazzino04Val = 0
        QtaMagazzino05Val = 0
        QtaMagazzino06Val = 0
        QtaMagazzino07Val = 0
        QtaMagazzino08Val = 0
        QtaMagazzino09Val = 0
        QtaMagazzino10Val = 0
        QtaMagazzino11Val = 0
        QtaMagazzino12Val = 0
        QtaMagazzino13Val = 0
        QtaMagazzino14Val = 0
        QtaMagazzino15Val = 0
        QtaMagazzino16Val = 0
        QtaMagazzino17Val = 0
        QtaMagazzino18Val = 0
        QtaMagazzino19Val = 0
        QtaMagazzino20Val = 0

        ' Flags start empty; Val turns "" into 0 when the row is added.
        Magazzino01Attivo = ""
        Magazzino02Attivo = ""
        Magazzino03Attivo = ""
        Magazzino04Attivo = ""
        Magazzino05Attivo = ""
        Magazzino06Attivo = ""
        Magazzino07Attivo = ""
        Magazzino08Attivo = ""
        Magazzino09Attivo = ""
        Magazzino10Attivo = ""
        Magazzino11Attivo = ""
        Magazzino12Attivo = ""
        Magazzino13Attivo = ""
        Magazzino14Attivo = ""
        Magazzino15Attivo = ""
        Magazzino16Attivo = ""
        Magazzino17Attivo = ""
        Magazzino18Attivo = ""
        Magazzino19Attivo = ""
        Magazzino20Attivo = ""

        With TabellaGiacenzeArticoli

            ' Sentinel meaning no article has been read; the break test below checks for it.
            CodiceArticoloInCorso = ""

            ' Without this guard, the flush after the loop would add a row for an article that was
            ' never read, and the UPDATE phase would then send a statement for it.
            If dr.HasRows Then

                ' Rows arrive ordered by article, so all warehouse rows of one article come in a
                ' row before the next article starts.
                While dr.Read

                    ' Control break: a row with a different code closes the previous article.
                    ' Trace for rows (A,01), (A,03), (B,02): the first row finds the sentinel and
                    ' goes to Else, setting warehouse 01; the second has the same code and sets
                    ' 03; the third differs, so A is added with 01 and 03 filled, the locals are
                    ' reset and B's warehouse 02 is set. B itself is added after the loop. If an
                    ' article's rows were not adjacent, it would be split into several buffered
                    ' rows and several UPDATEs.
                    If CodiceArticoloInCorso <> "" And CodiceArticoloInCorso <> dr("Codice") Then

                        ' Adds the finished article using the values gathered before this row was
                        ' read; the current row has not been applied yet. Val turns each flag text
                        ' into a number, with "" becoming 0.
                        .Rows.Add(CodiceArticoloInCorso, QtaMagazzino01,
                                                QtaMagazzino02,
                                                QtaMagazzino03,
                                                QtaMagazzino04,
                                                QtaMagazzino05,
                                                QtaMagazzino06,
                                                QtaMagazzino07,
                                                QtaMagazzino08,
                                                QtaMagazzino09,
                                                QtaMagazzino10,
                                                QtaMagazzino11,
                                                QtaMagazzino12,
                                                QtaMagazzino13,
                                                QtaMagazzino14,
                                                QtaMagazzino15,
                                                QtaMagazzino16,
                                                QtaMagazzino17,
                                                QtaMagazzino18,
                                                QtaMagazzino19,
                                                QtaMagazzino20,
                                                QtaMagazzino01Val,
                                                QtaMagazzino02Val,
                                                QtaMagazzino03Val,
                                                QtaMagazzino04Val,
                                                QtaMagazzino05Val,
                                                QtaMagazzino06Val,
                                                QtaMagazzino07Val,
                                                QtaMagazzino08Val,
                                                QtaMagazzino09Val,
                                                QtaMagazzino10Val,
                                                QtaMagazzino11Val,
                                                QtaMagazzino12Val,
                                                QtaMagazzino13Val,
                                                QtaMagazzino14Val,
                                                QtaMagazzino15Val,
                                                QtaMagazzino16Val,
                                                QtaMagazzino17Val,
                                                QtaMagazzino18Val,
                                                QtaMagazzino19Val,
                                                QtaMagazzino20Val,
                                                Val(Magazzino01Attivo),
                                                Val(Magazzino02Attivo),
                                                Val(Magazzino03Attivo),
                                                Val(Magazzino04Attivo),
                                                Val(Magazzino05Attivo),
                                                Val(Magazzino06Attivo),
                                                Val(Magazzino07Attivo),
                                                Val(Magazzino08Attivo),
                                                Val(Magazzino09Attivo),
                                                Val(Magazzino10Attivo),
                                                Val(Magazzino11Attivo),
                                                Val(Magazzino12Attivo),
                                                Val(Magazzino13Attivo),
                                                Val(Magazzino14Attivo),
                                                Val(Magazzino15Attivo),
                                                Val(Magazzino16Attivo),
                                                Val(Magazzino17Attivo),
                                                Val(Magazzino18Attivo),
                                                Val(Magazzino19Attivo),
                                                Val(Magazzino20Attivo))

                        ' Resets all three groups of locals so the warehouses of the finished
                        ' article do not carry into the new one. The current row is applied only
                        ' after this reset.
                        QtaMagazzino01 = ""
                        QtaMagazzino02 = ""
                        QtaMagazzino03 = ""
                        QtaMagazzino04 = ""
                        QtaMagazzino05 = ""
                        QtaMagazzino06 = ""
                        QtaMagazzino07 = ""
                        QtaMagazzino08 = ""
                        QtaMagazzino09 = ""
                        QtaMagazzino10 = ""
                        QtaMagazzino11 = ""
                        QtaMagazzino12 = ""
                        QtaMagazzino13 = ""
                        QtaMagazzino14 = ""
                        QtaMagazzino15 = ""
                        QtaMagazzino16 = ""
                        QtaMagazzino17 = ""
                        QtaMagazzino18 = ""
                        QtaMagazzino19 = ""
                        QtaMagazzino20 = ""

                        ' Quantities of the new article start again from 0, so a warehouse it
                        ' lacks is not given the previous article's stock.
                        QtaMagazzino01Val = 0
                        QtaMagazzino02Val = 0
                        QtaMagazzino03Val = 0
                        QtaMagazzino04Val = 0
                        QtaMagazzino05Val = 0
                        QtaMagazzino06Val = 0
                        QtaMagazzino07Val = 0
                        QtaMagazzino08Val = 0
                        QtaMagazzino09Val = 0
                        QtaMagazzino10Val = 0
                        QtaMagazzino11Val = 0
                        QtaMagazzino12Val = 0
                        QtaMagazzino13Val = 0
                        QtaMagazzino14Val = 0
                        QtaMagazzino15Val = 0
                        QtaMagazzino16Val = 0
                        QtaMagazzino17Val = 0
                        QtaMagazzino18Val = 0
                        QtaMagazzino19Val = 0
                        QtaMagazzino20Val = 0


                        ' Flags cleared for the same reason; a leftover flag would survive as a
                        ' non-zero value even with a zero quantity.
                        Magazzino01Attivo = ""
                        Magazzino02Attivo = ""
                        Magazzino03Attivo = ""
                        Magazzino04Attivo = ""
                        Magazzino05Attivo = ""
                        Magazzino06Attivo = ""
                        Magazzino07Attivo = ""
                        Magazzino08Attivo = ""
                        Magazzino09Attivo = ""
                        Magazzino10Attivo = ""
                        Magazzino11Attivo = ""
                        Magazzino12Attivo = ""
                        Magazzino13Attivo = ""
                        Magazzino14Attivo = ""
                        Magazzino15Attivo = ""
                        Magazzino16Attivo = ""
                        Magazzino17Attivo = ""
                        Magazzino18Attivo = ""
                        Magazzino19Attivo = ""
                        Magazzino20Attivo = ""

                        ' The current row is the first warehouse of the new article. Here the flag
                        ' comes from the row's per-warehouse column, which for the matching
                        ' warehouse holds the same aggregate as the Attivo column.
                        Select Case dr("CodiceMagazzino")

                            ' Each Case copies only the columns of its own warehouse. A warehouse
                            ' code outside "01" to "20", or written differently such as "1",
                            ' matches no Case, so its stock is ignored, though the article still
                            ' gets a buffered row.
                            Case "01"
                                QtaMagazzino01 = "01"
                                QtaMagazzino01Val = ConvertiInNumero(dr("QM01").ToString)
                                Magazzino01Attivo = dr("Magazzino01Attivo").ToString

                            Case "02"
                                QtaMagazzino02 = "02"
                                QtaMagazzino02Val = ConvertiInNumero(dr("QM02").ToString)
                                Magazzino02Attivo = dr("Magazzino02Attivo").ToString

                            Case "03"
                                QtaMagazzino03 = "03"
                                QtaMagazzino03Val = ConvertiInNumero(dr("QM03").ToString)
                                Magazzino03Attivo = dr("Magazzino03Attivo").ToString

                            Case "04"
                                QtaMagazzino04 = "04"
                                QtaMagazzino04Val = ConvertiInNumero(dr("QM04").ToString)
                                Magazzino04Attivo = dr("Magazzino04Attivo").ToString

                            Case "05"
                                QtaMagazzino05 = "05"
                                QtaMagazzino05Val = ConvertiInNumero(dr("QM05").ToString)
                                Magazzino05Attivo = dr("Magazzino05Attivo").ToString

                            Case "06"
                                QtaMagazzino06 = "06"
                                QtaMagazzino06Val = ConvertiInNumero(dr("QM06").ToString)
                                Magazzino06Attivo = dr("Magazzino06Attivo").ToString

                            Case "07"
                                QtaMagazzino07 = "07"
                                QtaMagazzino07Val = ConvertiInNumero(dr("QM07").ToString)
                                Magazzino07Attivo = dr("Magazzino07Attivo").ToString

                            Case "08"
                                QtaMagazzino08 = "08"
                                QtaMagazzino08Val = ConvertiInNumero(dr("QM08").ToString)
                                Magazzino08Attivo = dr("Magazzino08Attivo").ToString

                            Case "09"
                                QtaMagazzino09 = "09"
                                QtaMagazzino09Val = ConvertiInNumero(dr("QM09").ToString)
                                Magazzino09Attivo = dr("Magazzino09Attivo").ToString

                            Case "10"
                                QtaMagazzino10 = "10"
                                QtaMagazzino10Val = ConvertiInNumero(dr("QM10").ToString)
                                Magazzino10Attivo = dr("Magazzino10Attivo").ToString

                            Case "11"
                                QtaMagazzino11 = "11"
                                QtaMagazzino11Val = ConvertiInNumero(dr("QM11").ToString)
                                Magazzino11Attivo = dr("Magazzino11Attivo").ToString

                            Case "12"
                                QtaMagazzino12 = "12"
                                QtaMagazzino12Val = ConvertiInNumero(dr("QM12").ToString)
                                Magazzino12Attivo = dr("Magazzino12Attivo").ToString

                            Case "13"
                                QtaMagazzino13 = "13"
                                QtaMagazzino13Val = ConvertiInNumero(dr("QM13").ToString)
                                Magazzino13Attivo = dr("Magazzino13Attivo").ToString

                            Case "14"
                                QtaMagazzino14 = "14"
                                QtaMagazzino14Val = ConvertiInNumero(dr("QM14").ToString)
                                Magazzino14Attivo = dr("Magazzino14Attivo").ToString

                            Case "15"
                                QtaMagazzino15 = "15"
                                QtaMagazzino15Val = ConvertiInNumero(dr("QM15").ToString)
                                Magazzino15Attivo = dr("Magazzino15Attivo").ToString

                            Case "16"
                                QtaMagazzino16 = "16"
                                QtaMagazzino16Val = ConvertiInNumero(dr("QM16").ToString)
                                Magazzino16Attivo = dr("Magazzino16Attivo").ToString

                            Case "17"
                                QtaMagazzino17 = "17"
                                QtaMagazzino17Val = ConvertiInNumero(dr("QM17").ToString)
                                Magazzino17Attivo = dr("Magazzino17Attivo").ToString

                            Case "18"
                                QtaMagazzino18 = "18"
                                QtaMagazzino18Val = ConvertiInNumero(dr("QM18").ToString)
                                Magazzino18Attivo = dr("Magazzino18Attivo").ToString

                            Case "19"
                                QtaMagazzino19 = "19"
                                QtaMagazzino19Val = ConvertiInNumero(dr("QM19").ToString)
                                Magazzino19Attivo = dr("Magazzino19Attivo").ToString

                            Case "20"
                                QtaMagazzino20 = "20"
                                QtaMagazzino20Val = ConvertiInNumero(dr("QM20").ToString)
                                Magazzino20Attivo = dr("Magazzino20Attivo").ToString

                        End Select

                    Else

                        ' The row belongs to the same article as before, or it is the very first
                        ' row. The warehouse is added next to those already gathered. GROUP BY
                        ' makes each article and warehouse pair unique, so no earlier value of
                        ' this article is overwritten.
                        Select Case dr("CodiceMagazzino")

                            Case "01"
                                QtaMagazzino01 = "01"
                                QtaMagazzino01Val = ConvertiInNumero(dr("QM01").ToString)
                                ' Reads the generic Attivo column, which for this row carries the
                                ' same flag as Magazzino01Attivo.
                                Magazzino01Attivo = dr("Attivo").ToString

                            Case "02"
                                QtaMagazzino02 = "02"
                                QtaMagazzino02Val = ConvertiInNumero(dr("QM02").ToString)
                                Magazzino02Attivo = dr("Attivo").ToString

                            Case "03"
                                QtaMagazzino03 = "03"
                                QtaMagazzino03Val = ConvertiInNumero(dr("QM03").ToString)
                                Magazzino03Attivo = dr("Attivo").ToString

                            Case "04"
                                QtaMagazzino04 = "04"
                                QtaMagazzino04Val = ConvertiInNumero(dr("QM04").ToString)
                                Magazzino04Attivo = dr("Attivo").ToString

                            Case "05"
                                QtaMagazzino05 = "05"
                                QtaMagazzino05Val = ConvertiInNumero(dr("QM05").ToString)
                                Magazzino05Attivo = dr("Attivo").ToString

                            Case "06"
                                QtaMagazzino06 = "06"
                                QtaMagazzino06Val = ConvertiInNumero(dr("QM06").ToString)
                                Magazzino06Attivo = dr("Attivo").ToString

                            Case "07"
                                QtaMagazzino07 = "07"
                                QtaMagazzino07Val = ConvertiInNumero(dr("QM07").ToString)
                                Magazzino07Attivo = dr("Attivo").ToString

                            Case "08"
                                QtaMagazzino08 = "08"
                                QtaMagazzino08Val = ConvertiInNumero(dr("QM08").ToString)
                                Magazzino08Attivo = dr("Attivo").ToString

                            Case "09"
                                QtaMagazzino09 = "09"
                                QtaMagazzino09Val = ConvertiInNumero(dr("QM09").ToString)
                                Magazzino09Attivo = dr("Attivo").ToString

                            Case "10"
                                QtaMagazzino10 = "10"
                                QtaMagazzino10Val = ConvertiInNumero(dr("QM10").ToString)
                                Magazzino10Attivo = dr("Attivo").ToString

                            Case "11"
                                QtaMagazzino11 = "11"
                                QtaMagazzino11Val = ConvertiInNumero(dr("QM11").ToString)
                                Magazzino11Attivo = dr("Attivo").ToString

                            Case "12"
                                QtaMagazzino12 = "12"
                                QtaMagazzino12Val = ConvertiInNumero(dr("QM12").ToString)
                                Magazzino12Attivo = dr("Attivo").ToString

                            Case "13"
                                QtaMagazzino13 = "13"
                                QtaMagazzino13Val = ConvertiInNumero(dr("QM13").ToString)
                                Magazzino13Attivo = dr("Attivo").ToString

                            Case "14"
                                QtaMagazzino14 = "14"
                                QtaMagazzino14Val = ConvertiInNumero(dr("QM14").ToString)
                                Magazzino14Attivo = dr("Attivo").ToString

                            Case "15"
                                QtaMagazzino15 = "15"
                                QtaMagazzino15Val = ConvertiInNumero(dr("QM15").ToString)
                                Magazzino15Attivo = dr("Attivo").ToString

                            Case "16"
                                QtaMagazzino16 = "16"
                                QtaMagazzino16Val = ConvertiInNumero(dr("QM16").ToString)
                                Magazzino16Attivo = dr("Attivo").ToString

                            Case "17"
                                QtaMagazzino17 = "17"
                                QtaMagazzino17Val = ConvertiInNumero(dr("QM17").ToString)
                                Magazzino17Attivo = dr("Attivo").ToString

                            Case "18"
                                QtaMagazzino18 = "18"
                                QtaMagazzino18Val = ConvertiInNumero(dr("QM18").ToString)
                                Magazzino18Attivo = dr("Attivo").ToString

                            Case "19"
                                QtaMagazzino19 = "19"
                                QtaMagazzino19Val = ConvertiInNumero(dr("QM19").ToString)
                                Magazzino19Attivo = dr("Attivo").ToString

                            Case "20"
                                QtaMagazzino20 = "20"
                                QtaMagazzino20Val = ConvertiInNumero(dr("QM20").ToString)
                                Magazzino20Attivo = dr("Attivo").ToString

                        End Select

                    End If

                    ' The code is stored after the row is applied, so the next row is compared
                    ' against the article this row belonged to. Dropping this line would make
                    ' every row look like a new article after the first.
                    CodiceArticoloInCorso = dr("Codice")

                End While

                ' Flushes the last article, which the break test never closes because no later
                ' code follows it.
                .Rows.Add(CodiceArticoloInCorso, QtaMagazzino01,
                                                QtaMagazzino02,
                                                QtaMagazzino03,
                                                QtaMagazzino04,
                                                QtaMagazzino05,
                                                QtaMagazzino06,
                                                QtaMagazzino07,
                                                QtaMagazzino08,
                                                QtaMagazzino09,
                                                QtaMagazzino10,
                                                QtaMagazzino11,
                                                QtaMagazzino12,
                                                QtaMagazzino13,
                                                QtaMagazzino14,
                                                QtaMagazzino15,
                                                QtaMagazzino16,
                                                QtaMagazzino17,
                                                QtaMagazzino18,
                                                QtaMagazzino19,
                                                QtaMagazzino20,
                                                QtaMagazzino01Val,
                                                QtaMagazzino02Val,
                                                QtaMagazzino03Val,
                                                QtaMagazzino04Val,
                                                QtaMagazzino05Val,
                                                QtaMagazzino06Val,
                                                QtaMagazzino07Val,
                                                QtaMagazzino08Val,
                                                QtaMagazzino09Val,
                                                QtaMagazzino10Val,
                                                QtaMagazzino11Val,
                                                QtaMagazzino12Val,
                                                QtaMagazzino13Val,
                                                QtaMagazzino14Val,
                                                QtaMagazzino15Val,
                                                QtaMagazzino16Val,
                                                QtaMagazzino17Val,
                                                QtaMagazzino18Val,
                                                QtaMagazzino19Val,
                                                QtaMagazzino20Val,
                                                Val(Magazzino01Attivo),
                                                Val(Magazzino02Attivo),
                                                Val(Magazzino03Attivo),
                                                Val(Magazzino04Attivo),
                                                Val(Magazzino05Attivo),
                                                Val(Magazzino06Attivo),
                                                Val(Magazzino07Attivo),
                                                Val(Magazzino08Attivo),
                                                Val(Magazzino09Attivo),
                                                Val(Magazzino10Attivo),
                                                Val(Magazzino11Attivo),
                                                Val(Magazzino12Attivo),
                                                Val(Magazzino13Attivo),
                                                Val(Magazzino14Attivo),
                                                Val(Magazzino15Attivo),
                                                Val(Magazzino16Attivo),
                                                Val(Magazzino17Attivo),
                                                Val(Magazzino18Attivo),
                                                Val(Magazzino19Attivo),
                                                Val(Magazzino20Attivo))

            End If

        End With

        ' Closed before any MySQL work starts. The buffered table carries everything the UPDATE
        ' phase needs, so the source connection is free from here on.
        dr.Close()

        Dim x As Int32

        ' One UPDATE per buffered row, in article-code order. An empty table sends nothing and
        ' leaves ProgressBar1 unchanged.
        For x = 0 To TabellaGiacenzeArticoli.Rows.Count - 1

            ' Statements are added to the batch text rather than sent one by one; the batch
            ' triggers at the end of this loop body decide when the text is executed.
            ComandoSQL = ComandoSQL & "UPDATE TabellaArticoli" &
                                            " SET "

            ' Rows added above always hold a string here, "" for a warehouse without rows, so they
            ' enter this branch. Such a warehouse carries quantity 0 and flag 0, so both of its
            ' columns are still set to Null below. The Else branch applies when CMnn holds DBNull.
            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM01")) Then

                ' A zero quantity, as judged by ConvertiInNumeroPerDB, is written as Null rather
                ' than 0, so an emptied warehouse and a warehouse without rows look the same in
                ' MySQL.
                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM01").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino01 = Null, "
                Else
                    ' Str always writes a period as the decimal separator, whatever the Windows
                    ' locale, and puts a leading space before non-negative numbers. QM01 = 12.5
                    ' gives "QtaMagazzino01 =  12.5, " and -3 gives "QtaMagazzino01 = -3, ", both
                    ' valid SQL literals.
                    ComandoSQL = ComandoSQL & "QtaMagazzino01 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM01")) & ", "
                End If

                ' A flag of 0 becomes Null; any other number is written as it stands, so a flag of
                ' 1 yields "Magazzino01 = 1, ".
                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino01Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino01 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino01 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino01Attivo")) & ", "
                End If

            Else
                ' With no marker, both columns of the warehouse are cleared.
                ComandoSQL = ComandoSQL & "QtaMagazzino01 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino01 = Null, "
            End If

            ' Warehouses 02 to 19 repeat the same three cases with their own columns. Each
            ' assignment ends with ", " because another one always follows.
            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM02")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM02").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino02 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino02 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM02")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino02Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino02 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino02 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino02Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino02 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino02 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM03")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM03").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino03 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino03 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM03")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino03Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino03 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino03 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino03Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino03 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino03 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM04")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM04").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino04 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino04 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM04")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino04Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino04 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino04 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino04Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino04 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino04 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM05")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM05").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino05 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino05 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM05")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino05Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino05 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino05 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino05Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino05 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino05 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM06")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM06").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino06 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino06 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM06")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino06Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino06 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino06 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino06Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino06 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino06 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM07")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM07").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino07 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino07 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM07")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino07Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino07 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino07 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino07Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino07 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino07 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM08")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM08").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino08 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino08 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM08")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino08Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino08 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino08 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino08Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino08 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino08 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM09")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM09").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino09 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino09 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM09")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino09Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino09 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino09 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino09Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino09 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino09 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM10")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM10").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino10 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino10 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM10")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino10Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino10 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino10 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino10Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino10 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino10 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM11")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM11").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino11 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino11 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM11")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino11Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino11 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino11 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino11Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino11 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino11 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM12")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM12").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino12 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino12 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM12")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino12Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino12 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino12 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino12Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino12 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino12 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM13")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM13").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino13 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino13 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM13")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino13Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino13 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino13 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino13Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino13 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino13 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM14")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM14").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino14 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino14 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM14")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino14Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino14 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino14 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino14Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino14 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino14 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM15")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM15").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino15 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino15 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM15")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino15Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino15 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino15 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino15Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino15 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino15 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM16")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM16").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino16 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino16 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM16")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino16Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino16 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino16 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino16Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino16 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino16 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM17")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM17").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino17 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino17 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM17")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino17Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino17 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino17 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino17Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino17 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino17 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM18")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM18").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino18 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino18 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM18")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino18Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino18 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino18 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino18Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino18 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino18 = Null, "
            End If

            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM19")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM19").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino19 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino19 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM19")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino19Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino19 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino19 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino19Attivo")) & ", "
                End If

            Else
                ComandoSQL = ComandoSQL & "QtaMagazzino19 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino19 = Null, "
            End If

            ' Warehouse 20 is the last assignment of the SET list, so its flag is written without
            ' a trailing comma, directly before the WHERE clause. Adding a warehouse after it
            ' would mean moving that comma, in all three branches.
            If Not IsDBNull(TabellaGiacenzeArticoli.Rows(x).Item("CM20")) Then

                If ConvertiInNumeroPerDB(TabellaGiacenzeArticoli.Rows(x).Item("QM20").ToString) = 0 Then
                    ComandoSQL = ComandoSQL & "QtaMagazzino20 = Null, "
                Else
                    ComandoSQL = ComandoSQL & "QtaMagazzino20 = " & Str(TabellaGiacenzeArticoli.Rows(x).Item("QM20")) & ", "
                End If

                If Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino20Attivo")) = 0 Then
                    ComandoSQL = ComandoSQL & "Magazzino20 = Null "
                Else
                    ComandoSQL = ComandoSQL & "Magazzino20 = " & Val(TabellaGiacenzeArticoli.Rows(x).Item("Magazzino20Attivo")) & " "
                End If

            Else
                ' The quantity keeps its comma because the flag assignment follows it; only the
                ' flag closes the list.
                ComandoSQL = ComandoSQL & "QtaMagazzino20 = Null, "
                ComandoSQL = ComandoSQL & "Magazzino20 = Null "
            End If

            ' Names restart in every batch, so a batch of 100 uses @Codice0 to @Codice99 and each
            ' name appears exactly once in its text.
            Dim NomeParametroCodice As String = "@Codice" & NumeroRecordPerComando

            ' Only the article code travels as a parameter; quantities and flags are literal text.
            ' The "; " separates the statements so one ExecuteNonQuery runs the whole batch. A
            ' code absent from the MySQL TabellaArticoli matches no row, and its statement changes
            ' nothing.
            ComandoSQL = ComandoSQL & "WHERE Codice = " & NomeParametroCodice & "; "

            ' The value is the code text of the buffered row. Its parameter stays in the
            ' collection until its batch is executed.
            commMySQL.Parameters.AddWithValue(NomeParametroCodice, TabellaGiacenzeArticoli.Rows(x).Item("CodiceArticolo").ToString)

            ContatoreGenerale = ContatoreGenerale + 1
            ' Both counters advance together, but only this one is reset after each execution.
            NumeroRecordPerComando = NumeroRecordPerComando + 1

            ' There are two triggers. Every hundredth article sends a full batch. The ElseIf
            ' catches the end of the last partial batch: ContatoreGenerale has passed the last
            ' multiple of 100, and the batch holds exactly Count Mod 100 statements. Example with
            ' 250 rows: batches go at 100 and 200; for rows 201 to 250 the first condition holds,
            ' and at 250 the batch count reaches 50 = 250 Mod 100, so the last 50 statements go.
            ' With 300 rows, Count Mod 100 is 0, the ElseIf never matches, and the Mod 100 test
            ' sends all three batches.
            If ContatoreGenerale Mod 100 = 0 Then

                commMySQL.CommandText = ComandoSQL

                ' ConnessioneDBMySql_Dati must already be open; the command is executed on it as
                ' it is.
                commMySQL.Connection = ConnessioneDBMySql_Dati
                ' A failure throws out of the method. Batches already executed are not reversed
                ' here, and the remaining articles are not written.
                commMySQL.ExecuteNonQuery()
                ' Clearing here lets the next batch's @Codice0 start in an empty collection,
                ' matching the restarted names in the new text.
                commMySQL.Parameters.Clear()
                commMySQL.Dispose()

                ' The text and the parameter counter restart together with the cleared parameters,
                ' keeping each statement's name tied to its own value.
                ComandoSQL = ""
                NumeroRecordPerComando = 0

            ElseIf ContatoreGenerale > TabellaGiacenzeArticoli.Rows.Count - (TabellaGiacenzeArticoli.Rows.Count Mod 100) And
                NumeroRecordPerComando = TabellaGiacenzeArticoli.Rows.Count Mod 100 Then

                ' Same steps as the full batch, applied to the final remainder of fewer than 100
                ' statements.
                commMySQL.CommandText = ComandoSQL

                commMySQL.Connection = ConnessioneDBMySql_Dati
                commMySQL.ExecuteNonQuery()
                commMySQL.Parameters.Clear()
                commMySQL.Dispose()

                ComandoSQL = ""
                NumeroRecordPerComando = 0

            End If

            ' Setting Value above Maximum would throw, so the increment stops at Maximum. The bar
            ' moves one step per article, regardless of when batches are sent.
            If ProgressBar1.Value < ProgressBar1.Maximum Then

                ProgressBar1.Value = ProgressBar1.Value + 1
                ' Refresh repaints the bar at once, since this loop runs without yielding to the
                ' message loop.
                ProgressBar1.Refresh()

            End If

        Next

    End Sub

End Class
