' Computes account, pricing and stock figures from a MySQL database over the shared connection
' ConnessioneDB, checks article data against lookup tables in DataSetGenericoDiAppoggio, and sets
' or clears the stock-realignment flag on articles. Each routine builds its own MySqlCommand,
' opens a reader on that connection and closes it before returning normally, so the next routine
' can use the same connection. Several routines leave their results in module-level storage rather
' than returning them: VCodiciArticoloFatturaPA, DataTablePrezziMediArticoli and the g_Comando
' text. ImpostaArticoliDaRiallineare takes its article codes from
' DataTableArticoliDaImpostareComeDaRiallinare, which must be filled first.
' ImpostaArticoliDaRiallineareComeNonDaRiallineare clears the flag that it sets.
Partial Module FunzioniGenerali

    ''' <summary>
    ''' Sums ResiduoDaPagare over the open deadlines (Aperta = 1) of one registry index, leaving out
    ''' those tied to document IndiceDocumentoTMP, so the current document's own residual is not
    ''' counted. Both indices pass through Val before going into the SQL text, so a non-numeric
    ''' document index such as "abc" becomes 0 while "12" stays 12.
    ''' </summary>
    Public Function CalcolaDebitiDebitiVersoAnagrafica(ByVal IndiceDocumentoTMP As String, _
                                                       ByVal IndiceAnagraficaTMP As Long) As Double
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        CalcolaDebitiDebitiVersoAnagrafica = 0
        Dim StringaSQLDocumenti As String = "Select sum(ResiduoDaPagare) as TotaliResidui FROM TabellaScadenze where IndiceAnagrafica = " & Val(IndiceAnagraficaTMP) & " and Aperta = 1 and IndiceDocumentoAssociato <> " & Val(IndiceDocumentoTMP)
        MyCommand.CommandText = StringaSQLDocumenti
        MyCommand.Connection = ConnessioneDB
        Dim MyReaderDocumenti As MySql.Data.MySqlClient.MySqlDataReader = MyCommand.ExecuteReader()
        ' SUM always yields one row, so this branch is taken. When no deadline matches, the sum is
        ' NULL and the result stays 0.
        If MyReaderDocumenti.HasRows = True Then
            MyReaderDocumenti.Read()
            If IsDBNull(MyReaderDocumenti.Item("TotaliResidui")) = False Then
                CalcolaDebitiDebitiVersoAnagrafica = MyReaderDocumenti.Item("TotaliResidui")
            Else
                CalcolaDebitiDebitiVersoAnagrafica = 0
            End If
        End If
        MyReaderDocumenti.Close()
    End Function

    ''' <summary>
    ''' Returns True when any distinct, non-empty unit of measure used by an article has no row in
    ''' the in-memory TabellaUM table, which must already be loaded into DataSetGenericoDiAppoggio.
    ''' The loop keeps reading after the first mismatch, so the reader is fully consumed before it
    ''' is closed.
    ''' </summary>
    Public Function EsistenzaIncongruenzeUM() As Boolean
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        EsistenzaIncongruenzeUM = False
        Dim Stringa As String = "Select UM FROM TabellaArticoli where UM <> '' GROUP BY UM "
        MyCommand.CommandText = Stringa
        MyCommand.Connection = ConnessioneDB
        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader = MyCommand.ExecuteReader()
        If MyReader.HasRows = True Then
            Dim VettoreRighe() As DataRow
            While MyReader.Read()
                ' DataTable.Select does an equality match in filter-expression syntax, and the
                ' table's CaseSensitive setting decides whether case counts.
                VettoreRighe = DataSetGenericoDiAppoggio.Tables("TabellaUM").Select("UM = '" & ConvertiInStringa(MyReader.Item("UM")) & "'")
                If VettoreRighe.Count = 0 Then
                    EsistenzaIncongruenzeUM = True
                End If
            End While
        End If
        MyReader.Close()
    End Function
    ''' <summary>
    ''' Same check as EsistenzaIncongruenzeUM, applied to the distinct non-empty VAT codes of the
    ''' articles. It matches them against the Codice column of the in-memory TabellaIva table.
    ''' </summary>
    Public Function EsistenzaIncongruenzeIva() As Boolean
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        EsistenzaIncongruenzeIva = False
        Dim Stringa As String = "Select CodiceIva FROM TabellaArticoli where CodiceIva <> '' GROUP BY CodiceIva "
        MyCommand.CommandText = Stringa
        MyCommand.Connection = ConnessioneDB
        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader = MyCommand.ExecuteReader()
        If MyReader.HasRows = True Then
            Dim VettoreRighe() As DataRow
            While MyReader.Read()
                VettoreRighe = DataSetGenericoDiAppoggio.Tables("TabellaIva").Select("Codice = '" & ConvertiInStringa(MyReader.Item("CodiceIva")) & "'")
                If VettoreRighe.Count = 0 Then
                    EsistenzaIncongruenzeIva = True
                End If
            End While
        End If
        MyReader.Close()
    End Function

    ''' <summary>
    ''' Loads the e-invoice code/value pairs linked to one article into the shared array
    ''' VCodiciArticoloFatturaPA, starting at row 1, with column 1 holding the code and column 2 the
    ''' value. Returns True when at least one pair exists. As a side effect it overwrites the shared
    ''' g_Comando text.
    ''' </summary>
    Public Function EsistenzaCodiciArticoloFatturaPA(ByVal CodiceArticoloTMP As String) As Boolean
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim riga As Integer = 1
        ' Rows 1 to 10 are blanked first, so pairs left over from an earlier article do not show
        ' up after the last match for this one.
        For riga = 1 To 10
            VCodiciArticoloFatturaPA(riga, 1) = ""
            VCodiciArticoloFatturaPA(riga, 2) = ""
        Next riga
        riga = 1
        EsistenzaCodiciArticoloFatturaPA = False
        g_Comando = "Select * FROM TabellaCodiciFatturaPA where CodiceArticoloAssociato = @CodiceArticolo "
        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@CodiceArticolo", CodiceArticoloTMP)
        MyCommand.Connection = ConnessioneDB
        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader = MyCommand.ExecuteReader()
        If MyReader.HasRows = True Then
            While MyReader.Read()
                VCodiciArticoloFatturaPA(riga, 1) = MyReader.Item("CodiceFatturaPA")
                VCodiciArticoloFatturaPA(riga, 2) = MyReader.Item("ValoreCodiceFatturaPA")
                riga = riga + 1
            End While
            EsistenzaCodiciArticoloFatturaPA = True
        End If
        MyReader.Close()
    End Function

    ''' <summary>
    ''' Average purchase price up to date Al: total PrezzoTotale divided by total Qta over
    ''' 'Documento' movements whose document parameters have CreaDebito = 1. For example, 10 units
    ''' totalling 50 and 5 units totalling 40 give 90 / 15 = 6. Because CreaDebito = 1 is tested in
    ''' WHERE, the LEFT JOIN still drops movements that have no parameter row. DateValue removes the
    ''' time part before the date is formatted for MySQL.
    ''' </summary>
    Public Function TrovaPrezzoMedioAcquistoArticolo(ByVal CodiceArticoloTMP As String, ByVal Al As Date) As Double
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim Stringa As String = _
            "Select sum(Qta) as TotaleQta, " & _
            "sum(PrezzoTotale) as PrezzoTotale " & _
            "FROM TabellaMovimentiArticoli " & _
            "LEFT JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaMovimentiArticoli.CodiceDocumento " & _
            "where Codice = @CodiceArticolo and " & _
            "DataRiferimentoMovimentoArticoli <= '" & ConvertiInDataPerDBMySQL(DateValue(Al)) & "' and " & _
            "CreaDebito = 1 and " & _
            "TipoMovimento = 'Documento' "
        MyCommand.CommandText = Stringa
        MyCommand.Parameters.AddWithValue("@CodiceArticolo", CodiceArticoloTMP)
        MyCommand.Connection = ConnessioneDB
        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader = MyCommand.ExecuteReader()
        If MyReader.HasRows = True Then
            MyReader.Read()

            ' Both sums are NULL when no movement matches, and the price is then 0.
            If IsDBNull(MyReader.Item("PrezzoTotale")) = False And IsDBNull(MyReader.Item("TotaleQta")) = False Then
                TrovaPrezzoMedioAcquistoArticolo = MyReader.Item("PrezzoTotale") / MyReader.Item("TotaleQta")
            Else
                TrovaPrezzoMedioAcquistoArticolo = 0
            End If

        End If
        MyReader.Close()
    End Function

    ''' <summary>
    ''' Rebuilds DataTablePrezziMediArticoli from scratch (rows, columns and name) and fills it with
    ''' every article's average purchase price. It uses the same filters and ratio as
    ''' TrovaPrezzoMedioAcquistoArticolo, but runs a single grouped query instead of one query per
    ''' article.
    ''' </summary>
    Public Sub CaricaDatasetPrezziMediArticoli(ByVal Al As Date)
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        DataTablePrezziMediArticoli.Rows.Clear()
        DataTablePrezziMediArticoli.Columns.Clear()
        DataTablePrezziMediArticoli.TableName = "PrezziMediArticoli"
        DataTablePrezziMediArticoli.Columns.Add("Codice", Type.GetType("System.String"))
        DataTablePrezziMediArticoli.Columns.Add("PrezzoMedio", Type.GetType("System.Decimal"))
        DataTablePrezziMediArticoli.Columns.Add("AData", Type.GetType("System.String"))
        ' MIN(Codice) inside GROUP BY Codice simply returns the group's own code.
        Dim Stringa As String = _
            "Select sum(Qta) as TotaleQta, " & _
            "sum(PrezzoTotale) as PrezzoTotale, " & _
            "MIN(Codice) as Codice " & _
            "FROM TabellaMovimentiArticoli " & _
            "LEFT JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaMovimentiArticoli.CodiceDocumento " & _
            "where " & _
            "DataRiferimentoMovimentoArticoli <= '" & ConvertiInDataPerDBMySQL(DateValue(Al)) & "' and " & _
            "CreaDebito = 1 and " & _
            "TipoMovimento = 'Documento' " & _
            "GROUP BY Codice "
        MyCommand.CommandText = Stringa
        MyCommand.Connection = ConnessioneDB
        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader = MyCommand.ExecuteReader()
        If MyReader.HasRows = True Then
            While MyReader.Read()
                If IsDBNull(MyReader.Item("PrezzoTotale")) = False And IsDBNull(MyReader.Item("TotaleQta")) = False Then
                    ' The Double quotient is converted into the Decimal PrezzoMedio column. AData
                    ' stores Al through ToString, so its format follows the current culture.
                    DataTablePrezziMediArticoli.Rows.Add(MyReader.Item("Codice"), (MyReader.Item("PrezzoTotale")) / (MyReader.Item("TotaleQta")), Al.ToString)
                Else
                    DataTablePrezziMediArticoli.Rows.Add(MyReader.Item("Codice"), 0, Al.ToString)
                End If
            End While
        End If
        MyReader.Close()
    End Sub

    ''' <summary>
    ''' Values an article's stock up to date Al. TipoCalcolo "Ponderato" returns a weighted average
    ''' over all loads: loads of 10 at 5 and 30 at 7 give (50 + 210) / 40 = 6.5. "FIFO" and "LIFO"
    ''' value only the quantity still on hand (loaded minus unloaded). Any other TipoCalcolo returns
    ''' 0.
    ''' </summary>
    Public Function TrovaPrezzoMedioArticolo_OLD(ByVal CodiceArticoloTMP As String, ByVal TipoCalcolo As String, ByVal Al As Date) As Double
        Dim Quantita, Valore, Prezzo, QtaCarico, QtaScarico As Double
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim QtaTMP As Double
        Dim Differenza As Double
        Dim Stringa As String
        Stringa = "Select sum(Qta) as Somma FROM TabellaMovimentiArticoli where Codice = @CodiceArticolo" & _
                        " and Carica <> 0 and DataRiferimentoMovimentoArticoli <= '" & _
                        ConvertiInDataPerDBMySQL(DateValue(Al)) & _
                        "' "
        MyCommand.CommandText = Stringa
        ' The same command object is reused for every query, so parameters are cleared before each
        ' one is added back.
        MyCommand.Parameters.Clear()
        MyCommand.Parameters.AddWithValue("@CodiceArticolo", CodiceArticoloTMP)
        MyCommand.Connection = ConnessioneDB
        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader = MyCommand.ExecuteReader()
        If MyReader.HasRows = True Then
            MyReader.Read()
            If IsDBNull(MyReader.Item("Somma")) = False Then
                QtaCarico = MyReader.Item("Somma")
            Else
                QtaCarico = 0
            End If
        End If
        MyReader.Close()
        MyCommand.Dispose()
        ' Unloaded quantity is needed only by the two modes that value the stock on hand.
        If TipoCalcolo = "FIFO" Or TipoCalcolo = "LIFO" Then
            Stringa = "Select sum(Qta) as Somma FROM TabellaMovimentiArticoli where Codice = @CodiceArticolo" & _
                        " and Scarica <> 0 and DataRiferimentoMovimentoArticoli <= '" & _
                        ConvertiInDataPerDBMySQL(DateValue(Al)) & _
                        "' "
            MyCommand.CommandText = Stringa
            MyCommand.Parameters.Clear()
            MyCommand.Parameters.AddWithValue("@CodiceArticolo", CodiceArticoloTMP)
            MyCommand.Connection = ConnessioneDB
            MyReader = MyCommand.ExecuteReader()
            If MyReader.HasRows = True Then
                MyReader.Read()
                If IsDBNull(MyReader.Item("Somma")) = False Then
                    QtaScarico = MyReader.Item("Somma")
                Else
                    QtaScarico = 0
                End If
            End If
            MyReader.Close()
            MyCommand.Dispose()
        End If
        Prezzo = 0
        QtaTMP = 0
        Select Case TipoCalcolo
            Case "Ponderato"
                Stringa = "Select PrezzoUnitario, Qta FROM TabellaMovimentiArticoli where Codice = @CodiceArticolo" & _
                    " and Carica <> 0 " & _
                    "and DataRiferimentoMovimentoArticoli <= '" & _
                    ConvertiInDataPerDBMySQL(DateValue(Al)) & _
                    "' "
                MyCommand.CommandText = Stringa
                MyCommand.Parameters.Clear()
                MyCommand.Parameters.AddWithValue("@CodiceArticolo", CodiceArticoloTMP)
                MyCommand.Connection = ConnessioneDB
                MyReader = MyCommand.ExecuteReader()
                If MyReader.HasRows = True Then
                    While MyReader.Read()
                        If IsDBNull(MyReader.Item("PrezzoUnitario")) = False Then
                            Prezzo = MyReader.Item("PrezzoUnitario")
                        Else
                            Prezzo = 0
                        End If
                        If IsDBNull(MyReader.Item("Qta")) = False Then
                            QtaTMP = MyReader.Item("Qta")
                        Else
                            QtaTMP = 0
                        End If
                        Valore = Valore + QtaTMP * Prezzo
                    End While
                End If
                MyReader.Close()
                MyCommand.Dispose()
                TrovaPrezzoMedioArticolo_OLD = Valore / QtaCarico
            ' Reads loads newest first and takes quantity until it reaches the stock on hand.
            ' Example: loads, oldest to newest, of 10 at 5, 20 at 6 and 30 at 7, with 35 unloaded,
            ' leave 25 on hand. The newest row alone covers it, giving 25 × 7 / 25 = 7.
            Case "FIFO"
                Stringa = "Select PrezzoUnitario, Qta FROM TabellaMovimentiArticoli where Codice = @CodiceArticolo" & _
                    " and Carica <> 0 " & _
                    "and DataRiferimentoMovimentoArticoli <= '" & _
                    ConvertiInDataPerDBMySQL(DateValue(Al)) & _
                    "' ORDER BY DataRiferimentoMovimentoArticoli DESC"
                MyCommand.CommandText = Stringa
                MyCommand.Parameters.Clear()
                MyCommand.Parameters.AddWithValue("@CodiceArticolo", CodiceArticoloTMP)
                MyCommand.Connection = ConnessioneDB
                MyReader = MyCommand.ExecuteReader()
                If MyReader.HasRows = True Then
                    ' Read is evaluated first on every test, so the loop ends either at the last
                    ' row or once the accumulated quantity reaches the stock on hand.
                    While MyReader.Read() And Quantita < QtaCarico - QtaScarico
                        If IsDBNull(MyReader.Item("PrezzoUnitario")) = False Then
                            Prezzo = MyReader.Item("PrezzoUnitario")
                        Else
                            Prezzo = 0
                        End If
                        If IsDBNull(MyReader.Item("Qta")) = False Then
                            QtaTMP = MyReader.Item("Qta")
                        Else
                            QtaTMP = 0
                        End If
                        ' A row that would reach or pass the target adds only the remaining
                        ' Differenza. This is also true on an exact fit, where Differenza equals
                        ' QtaTMP.
                        If Quantita + QtaTMP < QtaCarico - QtaScarico Then
                            Quantita = Quantita + QtaTMP
                            Valore = Valore + QtaTMP * Prezzo
                        Else
                            Differenza = QtaCarico - QtaScarico - Quantita
                            Quantita = Quantita + Differenza
                            Valore = Valore + Differenza * Prezzo
                        End If
                    End While
                End If
                MyReader.Close()
                MyCommand.Dispose()
                TrovaPrezzoMedioArticolo_OLD = Valore / (QtaCarico - QtaScarico)
            ' Same walk as FIFO but oldest first. With the loads in the FIFO example, the walk
            ' takes 10 at 5 (total 50), then 15 of the 20 at 6 (total 140), giving 140 / 25 = 5.6.
            Case "LIFO"
                Stringa = "Select PrezzoUnitario, Qta FROM TabellaMovimentiArticoli where Codice = @CodiceArticolo" & _
                    " and Carica <> 0 " & _
                    "and DataRiferimentoMovimentoArticoli <= '" & _
                    ConvertiInDataPerDBMySQL(DateValue(Al)) & _
                    "' ORDER BY DataRiferimentoMovimentoArticoli "
                MyCommand.CommandText = Stringa
                MyCommand.Parameters.Clear()
                MyCommand.Parameters.AddWithValue("@CodiceArticolo", CodiceArticoloTMP)
                MyCommand.Connection = ConnessioneDB
                MyReader = MyCommand.ExecuteReader()
                If MyReader.HasRows = True Then
                    While MyReader.Read() And Quantita < QtaCarico - QtaScarico
                        If IsDBNull(MyReader.Item("PrezzoUnitario")) = False Then
                            Prezzo = MyReader.Item("PrezzoUnitario")
                        Else
                            Prezzo = 0
                        End If
                        If IsDBNull(MyReader.Item("Qta")) = False Then
                            QtaTMP = MyReader.Item("Qta")
                        Else
                            QtaTMP = 0
                        End If
                        If Quantita + QtaTMP < QtaCarico - QtaScarico Then
                            Quantita = Quantita + QtaTMP
                            Valore = Valore + QtaTMP * Prezzo
                        Else
                            Differenza = QtaCarico - QtaScarico - Quantita
                            Quantita = Quantita + Differenza
                            Valore = Valore + Differenza * Prezzo
                        End If
                    End While
                End If
                MyReader.Close()
                MyCommand.Dispose()
                TrovaPrezzoMedioArticolo_OLD = Valore / (QtaCarico - QtaScarico)
        End Select
    End Function

    ''' <summary>
    ''' Counter price of a kit: for each component in TabellaDistintaBase, PrezzoArticolo gets the
    ''' VAT of the component's own CodiceIva and is multiplied by QuantitaArticolo, and the products
    ''' are summed. Components with a NULL price or quantity are skipped. A kit with no components
    ''' returns 0.
    ''' </summary>
    Public Function TrovaPrezzoPerBancoArticoloCompostoKIT(ByVal CodiceArticoloTMP As String) As Double
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        TrovaPrezzoPerBancoArticoloCompostoKIT = 0
        Dim Prezzo As Double
        Dim PrezzoAttuale As Double = 0
        Dim CodiceIva As String = ""
        Dim ValoreCodiceIva As Double = 0
        g_Comando = "Select CodiceArticolo, PrezzoArticolo, QuantitaArticolo from TabellaDistintaBase where CodiceArticoloComposto = @CodiceArticolo "
        MyCommand.CommandText = g_Comando
        MyCommand.Parameters.AddWithValue("@CodiceArticolo", CodiceArticoloTMP)
        MyCommand.Connection = ConnessioneDB
        Dim MyReader As MySql.Data.MySqlClient.MySqlDataReader = MyCommand.ExecuteReader()
        If MyReader.HasRows = True Then
            While MyReader.Read()
                If IsDBNull(MyReader.Item("PrezzoArticolo")) = False And IsDBNull(MyReader.Item("QuantitaArticolo")) = False Then
                    PrezzoAttuale = MyReader.Item("PrezzoArticolo")
                    CodiceIva = TrovaDatiArticolo(MyReader.Item("CodiceArticolo"), "CodiceIva")
                    ValoreCodiceIva = TrovaValoreCodiceIva(CodiceIva)
                    ' The unit price with VAT is rounded to g_DecimaliValuta decimals before it is
                    ' multiplied. Rounding therefore applies to each component's unit price, not
                    ' to the kit total.
                    Prezzo = FormatNumber(AggiungiIva(PrezzoAttuale, ValoreCodiceIva), g_DecimaliValuta)
                    TrovaPrezzoPerBancoArticoloCompostoKIT = TrovaPrezzoPerBancoArticoloCompostoKIT + Prezzo * MyReader.Item("QuantitaArticolo")
                End If
            End While
        End If
        MyReader.Close()
    End Function

    ''' <summary>
    ''' Replaces each degree sign with a space and copies every other character unchanged, so the
    ''' length is preserved: "N°5" becomes "N 5". An empty string returns an empty string.
    ''' </summary>
    Public Function TogliPallino(ByVal StringaTMP As String) As String
        Dim carattere As String
        Dim Posizione As Integer
        Dim StringaOutput As String = ""
        For Posizione = 1 To Len(StringaTMP)
            carattere = Mid(StringaTMP, Posizione, 1)
            If carattere <> "°" Then
                StringaOutput = StringaOutput & carattere
            Else
                StringaOutput = StringaOutput & " "
            End If
        Next Posizione
        Return StringaOutput
    End Function

    Public Sub ImpostaArticoliDaRiallineare(ByVal CodiceMagazzinoTMP As String)
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim Indice As Integer
        Dim Stringa As String = ""
        If CodiceMagazzinoTMP = "" Then
            For Indice = 0 To DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count - 1
                Stringa = Stringa & "UPDATE TabellaArticoli SET "
                Stringa = Stringa & "RiallineaGiacenzePerCloud = 1, Qta = Null, QtaMagazzino01 = Null, QtaMagazzino02 = Null, QtaMagazzino03 = Null, QtaMagazzino04 = Null, QtaMagazzino05 = Null, QtaMagazzino06 = Null, QtaMagazzino07 = Null, QtaMagazzino08 = Null, QtaMagazzino09 = Null, QtaMagazzino10 = Null, QtaMagazzino11 = Null, QtaMagazzino12 = Null, QtaMagazzino13 = Null, QtaMagazzino14 = Null, QtaMagazzino15 = Null, QtaMagazzino16 = Null, QtaMagazzino17 = Null, QtaMagazzino18 = Null, QtaMagazzino19 = Null, QtaMagazzino20 = Null "
                Stringa = Stringa & "WHERE Codice = @Codice" & Indice & "; "
                MyCommand.Parameters.AddWithValue("@Codice" & Indice, Convert.ToString(DataTableArticoliDaImpostareComeDaRiallinare.Rows(Indice).Item("Codice")))
            Next Indice
        Else
            Dim NumeroMagazzino As Integer
            ' The warehouse number is concatenated into a column name, so it must be plain digits
            ' from 1 to 20. NumberStyles.None rejects signs and spaces, while "07" is still read
            ' as 7. Anything else throws ArgumentException before any SQL is built.
            If Not Integer.TryParse(CodiceMagazzinoTMP, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, NumeroMagazzino) OrElse NumeroMagazzino < 1 OrElse NumeroMagazzino > 20 Then
                Throw New ArgumentException("CodiceMagazzinoTMP")
            End If
            For Indice = 0 To DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count - 1
                Stringa = Stringa & "UPDATE TabellaArticoli SET "
                ' Formatting as two digits maps 7 to QtaMagazzino07, which matches the column
                ' names used in the all-warehouses branch.
                Stringa = Stringa & "RiallineaGiacenzePerCloud = 1, Qta = Null, QtaMagazzino" & NumeroMagazzino.ToString("00", Globalization.CultureInfo.InvariantCulture) & " = Null "
                Stringa = Stringa & "WHERE Codice = @Codice" & Indice & "; "
                MyCommand.Parameters.AddWithValue("@Codice" & Indice, Convert.ToString(DataTableArticoliDaImpostareComeDaRiallinare.Rows(Indice).Item("Codice")))
            Next Indice
        End If
        ' An empty source table leaves Stringa empty, and then no command is sent.
        If Stringa <> "" Then
            MyCommand.CommandText = Stringa
            MyCommand.Connection = ConnessioneDB
            MyCommand.ExecuteNonQuery()
            MyCommand.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Tidies TabellaArticoli in one multi-statement command. Qta values within ±0.0000001 of zero
    ''' become NULL, and zero ordered quantities become NULL. Every RiallineaGiacenzePerCloud flag
    ''' set to 1 by ImpostaArticoliDaRiallineare is reset to NULL.
    ''' </summary>
    Public Sub ImpostaArticoliDaRiallineareComeNonDaRiallineare()
        Dim MyCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim Stringa As String = "UPDATE TabellaArticoli SET Qta = Null WHERE Qta < 0.0000001 and Qta > -0.0000001; "
        Stringa = Stringa & "UPDATE TabellaArticoli SET OrdinatiPerCliente = Null WHERE OrdinatiPerCliente = 0; "
        Stringa = Stringa & "UPDATE TabellaArticoli SET OrdinatiAFornitore = Null WHERE OrdinatiAFornitore = 0; "
        Stringa = Stringa & "UPDATE TabellaArticoli SET RiallineaGiacenzePerCloud = Null WHERE RiallineaGiacenzePerCloud = 1; "
        MyCommand.CommandText = Stringa
        MyCommand.Connection = ConnessioneDB
        MyCommand.ExecuteNonQuery()
        MyCommand.Dispose()
    End Sub

End Module
