' Copies the rows of one source OleDb table into the table of the same name in the MySQL data
' database, sending the INSERT statements in batches of fifty rows. CopiaTabellaInMySql_Dati
' builds each statement from the source column names and passes text values as parameters named by
' AggiungiParametro. It appends one derived column for articles (their barcodes) and one for item
' movements (a document description). Barcodes come from DataTableTabellaCodiciABarre, which
' CaricaDataTableCodiciABarre fills and TrovaCodiciABarreArticolo empties as it matches rows, so
' the table must be loaded before articles are copied. The copy also updates form state:
' g_Comando, CodiciArticoloInviati, the duplicate counter, the progress bar and
' ProceduraConclusaSenzaErrori.
Imports System.Collections.Generic
Imports MySql.Data.MySqlClient

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    Public Sub CopiaTabellaInMySql_Dati(ByVal NomeTabella As String)
        On Error GoTo Errore
        Dim ComandoOle As New OleDb.OleDbCommand
        Dim ComandoMySQL As New MySqlCommand
        Dim VoceCodice As String
        Dim VoceCodiceDocumento As String
        Dim VoceTipoDocumento As String
        Dim VoceNumeroDocumento As String
        Dim VoceDataDocumento As String
        Dim VoceSerieDocumento As String
        Dim StringaCampiDB_Dati As String
        Dim StringaCampiOleDB As String
        Dim IndiceStringaSQL As Integer
        Dim Contatore As Integer
        Dim NumeroRecordTotali As Integer
        Dim ProgressivoComandi As Integer
        Dim StringhCodiciABarre As String
        Dim CodiciArticoloRighe() As DataRow
        Dim VoceTipoMovimento As String
        Dim ParametriComandi As New List(Of MySqlParameter)
        Dim InizioParametriRiga As Integer

        ProgressivoComandi = 0
        Contatore = 0
        NumeroRecordTotali = 0
        Dim TestoComandiMySql As String = ""

        ' The count uses the same Indice > 0 filter as the read below. The flush test for the last
        ' partial batch relies on this count matching the number of rows actually read.
        StringaCampiOleDB = "Select count(*) as RecordTotali FROM " & NomeTabella & " Where Indice > 0 "

        ComandoOle.CommandText = StringaCampiOleDB
        ComandoOle.Connection = ConnessioneDBOrigine
        Dim DatiLetti = ComandoOle.ExecuteReader()
        If DatiLetti.HasRows Then
            DatiLetti.Read()
            NumeroRecordTotali = DatiLetti("RecordTotali")
        End If
        DatiLetti.Close()

        VoceCodice = ""
        StringaCampiOleDB = "Select * FROM " & NomeTabella & " Where Indice > 0 "

        ComandoOle.CommandText = StringaCampiOleDB
        ComandoOle.Connection = ConnessioneDBOrigine
        DatiLetti = ComandoOle.ExecuteReader()
        If DatiLetti.HasRows Then
            ' The column list is built once from the reader's schema and reused as the prefix of
            ' every row's statement. Each derived column added here must get a matching value in
            ' the final-column step further down.
            StringaCampiDB_Dati = "INSERT INTO " & NomeTabella & " ("
            For IndiceStringaSQL = 0 To DatiLetti.FieldCount - 1
                ' In TabellaLog the source column Release is written to ReleaseSoftware. If
                ' Release is the last column, no derived column is appended.
                If NomeTabella = "TabellaLog" And DatiLetti.GetName(IndiceStringaSQL) = "Release" Then
                    If IndiceStringaSQL < DatiLetti.FieldCount - 1 Then
                        StringaCampiDB_Dati = StringaCampiDB_Dati & DatiLetti.GetName(IndiceStringaSQL) & "Software,"
                    Else
                        StringaCampiDB_Dati = StringaCampiDB_Dati & DatiLetti.GetName(IndiceStringaSQL) & "Software) VALUES ("
                    End If
                Else
                    If IndiceStringaSQL < DatiLetti.FieldCount - 1 Then
                        StringaCampiDB_Dati = StringaCampiDB_Dati & DatiLetti.GetName(IndiceStringaSQL) & ","
                    Else
                        ' Only the last column closes the list. Articles and movements get one
                        ' extra trailing column, whose value is appended after the row's own
                        ' values.
                        Select Case NomeTabella
                            Case "TabellaArticoli"
                                StringaCampiDB_Dati = StringaCampiDB_Dati & DatiLetti.GetName(IndiceStringaSQL) & ", CodiciAggiuntivi) VALUES ("
                            Case "TabellaMovimentiArticoli"
                                StringaCampiDB_Dati = StringaCampiDB_Dati & DatiLetti.GetName(IndiceStringaSQL) & ", DescrizioneDocumento) VALUES ("
                            Case Else
                                StringaCampiDB_Dati = StringaCampiDB_Dati & DatiLetti.GetName(IndiceStringaSQL) & ") VALUES ("
                        End Select
                    End If
                End If
            Next
            Do While DatiLetti.Read()
                VoceCodiceDocumento = ""
                VoceTipoDocumento = ""
                VoceNumeroDocumento = ""
                VoceSerieDocumento = ""
                VoceDataDocumento = ""
                VoceTipoMovimento = ""

                g_Comando = StringaCampiDB_Dati
                ' Records where this row's parameters start, so a discarded duplicate article can
                ' remove exactly its own parameters.
                InizioParametriRiga = ParametriComandi.Count

                For IndiceStringaSQL = 0 To DatiLetti.FieldCount - 1

                    ' Captures the key fields while walking the columns. They feed the barcode
                    ' lookup and the movement description, which are only built at the last
                    ' column.
                    Select Case NomeTabella
                        Case "TabellaArticoli"
                            If DatiLetti.GetName(IndiceStringaSQL) = "Codice" Then
                                VoceCodice = Trim(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)).ToString)
                            End If
                        Case "TabellaMovimentiArticoli"
                            If DatiLetti.GetName(IndiceStringaSQL) = "CodiceDocumento" Then
                                VoceCodiceDocumento = Trim(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)).ToString)
                            End If
                            If DatiLetti.GetName(IndiceStringaSQL) = "TipoDocumento" Then
                                VoceTipoDocumento = Trim(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)).ToString)
                            End If
                            If DatiLetti.GetName(IndiceStringaSQL) = "NumeroDocumento" Then
                                VoceNumeroDocumento = Trim(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)).ToString)
                            End If
                            If DatiLetti.GetName(IndiceStringaSQL) = "SerieDocumento" Then
                                VoceSerieDocumento = Trim(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)).ToString)
                            End If
                            If DatiLetti.GetName(IndiceStringaSQL) = "DataDocumento" Then
                                VoceDataDocumento = Trim(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)).ToString)
                            End If
                            If DatiLetti.GetName(IndiceStringaSQL) = "TipoMovimento" Then
                                VoceTipoMovimento = Trim(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)).ToString)
                            End If
                    End Select

                    If IndiceStringaSQL < DatiLetti.FieldCount - 1 Then
                        If IsDBNull(DatiLetti(DatiLetti.GetName(IndiceStringaSQL))) Then
                            g_Comando = g_Comando & "null,"
                        Else
                            ' Values are encoded by .NET field type. Strings become parameters,
                            ' while dates and numbers are written into the SQL text.
                            Select Case DatiLetti.GetFieldType(IndiceStringaSQL).Name
                                Case "String"
                                    g_Comando = g_Comando & AggiungiParametro(ParametriComandi, CStr(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)))) & ","
                                Case "DateTime"
                                    ' A DateTime value is written with date and time, any other
                                    ' value as a date only. A value that IsDateCris rejects is
                                    ' replaced by 01/01/1900.
                                    If TypeOf (DatiLetti(DatiLetti.GetName(IndiceStringaSQL))) Is DateTime Then
                                        If IsDateCris(DatiLetti(DatiLetti.GetName(IndiceStringaSQL))) Then
                                            g_Comando = g_Comando & "'" & ConvertiInDataEdOraPerDBMySQL(CStr(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)))) & "',"
                                        Else
                                            g_Comando = g_Comando & "'" & ConvertiInDataEdOraPerDBMySQL(CStr(DateValue("01/01/1900"))) & "',"
                                        End If
                                    Else
                                        If IsDateCris(DatiLetti(DatiLetti.GetName(IndiceStringaSQL))) Then
                                            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(CStr(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)))) & "',"
                                        Else
                                            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(CStr(DateValue("01/01/1900"))) & "',"
                                        End If
                                    End If
                                Case "Double"
                                    ' Str always uses a period as the decimal separator and puts a
                                    ' leading space before non-negative numbers. For example, 3.5
                                    ' becomes " 3.5".
                                    g_Comando = g_Comando & "" & Str(DatiLetti(DatiLetti.GetName(IndiceStringaSQL))) & ","
                                Case Else
                                    ' Any other type is concatenated unquoted, in its default text
                                    ' form.
                                    g_Comando = g_Comando & DatiLetti(DatiLetti.GetName(IndiceStringaSQL)) & ","
                            End Select
                        End If
                    Else
                        If IsDBNull(DatiLetti(DatiLetti.GetName(IndiceStringaSQL))) Then
                            g_Comando = g_Comando & "null) "
                        Else
                            Select Case DatiLetti.GetFieldType(IndiceStringaSQL).Name
                                Case "String"
                                    g_Comando = g_Comando & AggiungiParametro(ParametriComandi, CStr(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)))) & ") "
                                Case "DateTime"
                                    If TypeOf (DatiLetti(DatiLetti.GetName(IndiceStringaSQL))) Is DateTime Then
                                        If IsDateCris(DatiLetti(DatiLetti.GetName(IndiceStringaSQL))) Then
                                            g_Comando = g_Comando & "'" & ConvertiInDataEdOraPerDBMySQL(CStr(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)))) & "') "
                                        Else
                                            g_Comando = g_Comando & "'" & ConvertiInDataEdOraPerDBMySQL(CStr(DateValue("01/01/1900"))) & "') "
                                        End If
                                    Else
                                        If IsDateCris(DatiLetti(DatiLetti.GetName(IndiceStringaSQL))) Then
                                            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(CStr(DatiLetti(DatiLetti.GetName(IndiceStringaSQL)))) & "') "
                                        Else
                                            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(CStr(DateValue("01/01/1900"))) & "') "
                                        End If
                                    End If
                                Case "Double"
                                    g_Comando = g_Comando & "" & Str(DatiLetti(DatiLetti.GetName(IndiceStringaSQL))) & ") "
                                Case Else
                                    g_Comando = g_Comando & DatiLetti(DatiLetti.GetName(IndiceStringaSQL)) & ") "
                            End Select
                        End If
                        ' The last value ended with ") ", so removing two characters reopens the
                        ' list before the derived value is added. For example, "(@p0,@p1) "
                        ' becomes "(@p0,@p1,@p2)".
                        Select Case NomeTabella
                            Case "TabellaArticoli"
                                g_Comando = g_Comando.Substring(0, g_Comando.Length - 2)
                                ' This lookup removes the matched barcode rows, so each article's
                                ' barcodes are read only once per load of the table.
                                StringhCodiciABarre = TrovaCodiciABarreArticolo(VoceCodice)
                                ' The barcode list is cut to its first 255 characters.
                                If StringhCodiciABarre.Length <= 255 Then
                                    g_Comando = g_Comando & "," & AggiungiParametro(ParametriComandi, StringhCodiciABarre) & ")"
                                Else
                                    g_Comando = g_Comando & "," & AggiungiParametro(ParametriComandi, StringhCodiciABarre.Substring(0, 255)) & ")"
                                End If
                            Case "TabellaMovimentiArticoli"
                                If VoceTipoMovimento <> "Manuale" Then
                                    g_Comando = g_Comando.Substring(0, g_Comando.Length - 2)
                                    ' Val drops leading zeros, so NumeroDocumento "0012" with
                                    ' serie "A" gives "… n° 12A del " followed by DateValue of the
                                    ' date. An empty or non-date DataDocumento makes DateValue
                                    ' raise an error, which jumps to the error handler.
                                    g_Comando = g_Comando & "," & AggiungiParametro(ParametriComandi, VoceCodiceDocumento & " - " & VoceTipoDocumento & " n° " & Val(VoceNumeroDocumento) & VoceSerieDocumento & " del " & DateValue(VoceDataDocumento)) & ") "
                                Else
                                    g_Comando = g_Comando.Substring(0, g_Comando.Length - 2)
                                    ' Manual movements get an empty description.
                                    g_Comando = g_Comando & ",'') "
                                End If
                        End Select
                    End If
                Next

                ' Statements are separated by "; ", so one batch runs as a single multi-statement
                ' command.
                g_Comando = g_Comando & "; "

                If NomeTabella = "TabellaArticoli" Then
                    ' Only the first row with a given article code is sent; later rows with the
                    ' same code are dropped and counted. The code is added to
                    ' CodiciArticoloInviati for every row, including duplicates.
                    CodiciArticoloRighe = CodiciArticoloInviati.Select("CodiceArticolo = '" + ConvertiInStringa(VoceCodice) + "'")
                    If CodiciArticoloRighe.Count = 0 Then
                        TestoComandiMySql = TestoComandiMySql + g_Comando
                    Else
                        ' Parameter names come from the list count. Removing only this row's tail
                        ' keeps the numbering gapless, so the next row reuses the same @p names.
                        ParametriComandi.RemoveRange(InizioParametriRiga, ParametriComandi.Count - InizioParametriRiga)
                        CodiciArticoloDuplicatiTrovati = CodiciArticoloDuplicatiTrovati + 1
                    End If
                    CodiciArticoloInviati.Rows.Add(VoceCodice)
                Else
                    TestoComandiMySql = TestoComandiMySql + g_Comando
                End If

                ' Dropped duplicates are still counted, so the batch arithmetic stays in step with
                ' NumeroRecordTotali.
                ProgressivoComandi = ProgressivoComandi + 1

                Contatore = Contatore + 1
                ' Every fiftieth row sends the accumulated text with all collected parameters. The
                ' list is then cleared, so names restart at @p0 in the next batch.
                If ProgressivoComandi Mod 50 = 0 Then
                    ComandoMySQL.CommandText = TestoComandiMySql
                    ComandoMySQL.Connection = ConnessioneDBMySql_Dati
                    ComandoMySQL.Parameters.Clear()
                    For Each ParametroComando As MySqlParameter In ParametriComandi
                        ComandoMySQL.Parameters.Add(ParametroComando)
                    Next
                    ComandoMySQL.ExecuteNonQuery()
                    ComandoMySQL.Dispose()
                    ParametriComandi.Clear()
                    TestoComandiMySql = ""
                    Contatore = 0
                Else
                    ' This flushes the final partial batch. With 123 rows, 123 Mod 50 = 23 and the
                    ' threshold is 100. Contatore restarts at row 100, so it reaches 23 at row 123
                    ' and the rest is sent. When the total is a multiple of 50, the branch above
                    ' already handles every batch.
                    If ProgressivoComandi > NumeroRecordTotali - (NumeroRecordTotali Mod 50) And Contatore = NumeroRecordTotali Mod 50 Then
                        ComandoMySQL.CommandText = TestoComandiMySql
                        ComandoMySQL.Connection = ConnessioneDBMySql_Dati
                        ComandoMySQL.Parameters.Clear()
                        For Each ParametroComando As MySqlParameter In ParametriComandi
                            ComandoMySQL.Parameters.Add(ParametroComando)
                        Next
                        ComandoMySQL.ExecuteNonQuery()
                        ComandoMySQL.Dispose()
                        ParametriComandi.Clear()
                        TestoComandiMySql = ""
                        Contatore = 0
                    End If
                End If

                ' The bar is capped at its Maximum so that Value never exceeds it.
                If ProgressBar1.Value < ProgressBar1.Maximum Then
                    ProgressBar1.Value = ProgressBar1.Value + 1
                    ProgressBar1.Refresh()
                End If
                ' Lets the form repaint and process events during a long copy.
                Application.DoEvents()
            Loop
        End If

        DatiLetti.Close()
        On Error GoTo 0
        Exit Sub
Errore:
        ' The log includes the text of the batch not yet sent. Batches already executed stay in
        ' MySQL, since the handler only closes the source connection and clears the success flag.
        ScriviFileErrore(PercorsoFileErrore, "Errore: " & Err.Description & vbNewLine & "Query: " & TestoComandiMySql)
        MsgBox("Errore: " & Err.Description, MsgBoxStyle.Critical)
        ProceduraConclusaSenzaErrori = False
        If ConnessioneDBOrigine.State = ConnectionState.Open Then
            ConnessioneDBOrigine.Close()
        End If
        Exit Sub
    End Sub

    Private Function AggiungiParametro(ByVal Parametri As List(Of MySqlParameter), ByVal Valore As Object) As String
        ' The name is built from the current count: with three parameters already in the list, the
        ' new one is "@p3". Names stay unique only while the list grows or is cut from its end.
        Dim NomeParametro As String = "@p" & Parametri.Count
        Parametri.Add(New MySqlParameter(NomeParametro, Valore))
        Return NomeParametro
    End Function

    Public Function TrovaCodiciABarreArticolo(ByVal CodiceArticoloTMP As String) As String
        Dim CodiceABarreTMP As String = ""
        Dim FineCiclo As Integer
        Dim Ciclo As Integer
        Dim Indice As Integer

        ' Rows are scanned from last to first, so removing the current row does not shift any row
        ' still to be visited.
        FineCiclo = DataTableTabellaCodiciABarre.Rows.Count - 1
        For Ciclo = 0 To DataTableTabellaCodiciABarre.Rows.Count - 1
            Indice = FineCiclo - Ciclo
            ' Matching rows are joined as "|A|B|", in reverse of their table order. For example,
            ' rows holding 111 then 222 give "|222|111|".
            If DataTableTabellaCodiciABarre.Rows(Indice)("CodiceArticoloAssociato") = CodiceArticoloTMP Then
                If CodiceABarreTMP = "" Then
                    CodiceABarreTMP = "|" & DataTableTabellaCodiciABarre.Rows(Indice)("CodiceABarre") & "|"
                Else
                    CodiceABarreTMP = CodiceABarreTMP & DataTableTabellaCodiciABarre.Rows(Indice)("CodiceABarre") & "|"
                End If
                ' Each matched barcode is removed from the in-memory table, which shortens later
                ' scans.
                DataTableTabellaCodiciABarre.Rows.RemoveAt(Indice)
            End If
        Next

        ' Returns an empty string when no barcode matches, including on a repeated call for the
        ' same article.
        TrovaCodiciABarreArticolo = CodiceABarreTMP
    End Function

    ''' <summary>
    ''' Loads all barcodes into memory. The table is emptied of rows and columns first, so a second
    ''' import in the same session loads them again.
    ''' </summary>
    Public Sub CaricaDataTableCodiciABarre()
        Dim ComandoOLE As New OleDb.OleDbCommand()
        Dim DatiLetti As OleDb.OleDbDataReader
        Dim StringaSql As String

        DataTableTabellaCodiciABarre.Reset()
        DataTableTabellaCodiciABarre.TableName = "TabellaCodiciABarre"

        ' Rows are added by position, so this column order must match the argument order of the
        ' Rows.Add call below.
        DataTableTabellaCodiciABarre.Columns.Add("IndiceArticoloAssociato", Type.GetType("System.Int64"))
        DataTableTabellaCodiciABarre.Columns.Add("CodiceArticoloAssociato", Type.GetType("System.String"))
        DataTableTabellaCodiciABarre.Columns.Add("CodiceABarre", Type.GetType("System.String"))

        ' The rows are sorted by article code, which groups each article's barcodes together in
        ' the table.
        StringaSql = "Select * From TabellaCodiciABarre Where Indice > 0 ORDER BY CodiceArticoloAssociato"

        ComandoOLE.CommandText = StringaSql
        ComandoOLE.Connection = ConnessioneDBOrigine
        DatiLetti = ComandoOLE.ExecuteReader()
        If DatiLetti.HasRows Then
            Do While DatiLetti.Read()
                ' The source column IndiceArticoloAssociatoOK is stored in the
                ' IndiceArticoloAssociato column.
                DataTableTabellaCodiciABarre.Rows.Add(DatiLetti("IndiceArticoloAssociatoOK"), DatiLetti("CodiceArticoloAssociato"), DatiLetti("CodiceABarre"))
            Loop
        End If

        DatiLetti.Close()
    End Sub

End Class
