' Stand-in for Jet's Excel ISAM ("Extended Properties=Excel 8.0"): the workbook is read through NPOI
' (.xls, also .xlsx) into an in-memory SQLite database with one table per sheet, named as Jet names
' it ("Foglio1$"), so that "SELECT * FROM [Foglio1$]" and the TABLES schema rowset work. As Jet with
' "Excel 8.0" alone: the first row gives the column names (F1, F2... where empty), the rows of the
' sheet's used range come back (empty rows as rows of Nulls), a column's type is the type most of
' its first 8 values have (number, date, Yes/No, text) and a value of another type is Null.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports Mono.Data.Sqlite
Imports NPOI.SS.UserModel

Namespace Global.StubJet

    Friend NotInheritable Class JetExcel
        Private Const RigheDiProva As Integer = 8

        Private Sub New()
        End Sub

        Friend Shared Function Apri(s As JetStringa) As SqliteConnection
            If s.Percorso = "" OrElse Not File.Exists(s.Percorso) Then Throw New OleDbException("Could not find file '" & s.Origine & "'.")
            Dim libro As IWorkbook
            Try
                Using f As New FileStream(s.Percorso, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                    ' WorkbookFactory also opens .xlsx files, which Jet 4.0 with "Excel 8.0"
                    ' rejects with "External table is not in the expected format."
                    libro = WorkbookFactory.Create(f)
                End Using
            Catch ex As Exception When Not TypeOf ex Is OleDbException
                Throw New OleDbException("External table is not in the expected format.", ex)
            End Try
            Dim c As New SqliteConnection("Data Source=:memory:")
            c.Open()
            Try
                ' Only sheets become tables here, whereas Jet also lists each named range of the
                ' workbook as a table under its own name.
                For n = 0 To libro.NumberOfSheets - 1
                    CaricaFoglio(c, libro.GetSheetAt(n))
                Next
            Catch
                c.Dispose()
                Throw
            End Try
            Return c
        End Function

        Private Enum TipoCella
            Vuota
            Numero
            Data
            SiNo
            Testo
        End Enum

        Private Shared Function Tipo(cella As ICell) As TipoCella
            If cella Is Nothing Then Return TipoCella.Vuota
            Dim t = cella.CellType
            If t = CellType.Formula Then t = cella.CachedFormulaResultType
            Select Case t
                Case CellType.Numeric
                    Return If(DateUtil.IsCellDateFormatted(cella), TipoCella.Data, TipoCella.Numero)
                Case CellType.Boolean
                    Return TipoCella.SiNo
                Case CellType.String
                    Return If(cella.StringCellValue = "", TipoCella.Vuota, TipoCella.Testo)
                Case Else
                    Return TipoCella.Vuota
            End Select
        End Function

        Private Shared Function Testo(cella As ICell, t As TipoCella) As String
            Select Case t
                Case TipoCella.Numero
                    Return cella.NumericCellValue.ToString(CultureInfo.CurrentCulture)
                Case TipoCella.Data
                    Return DateUtil.GetJavaDate(cella.NumericCellValue).ToString(CultureInfo.CurrentCulture)
                Case TipoCella.SiNo
                    Return If(cella.BooleanCellValue, "TRUE", "FALSE")
                Case Else
                    Return cella.StringCellValue
            End Select
        End Function

        Private Shared Sub CaricaFoglio(c As SqliteConnection, foglio As ISheet)
            Dim tabella = foglio.SheetName & "$"
            Dim righe As New List(Of IRow)
            For r = foglio.FirstRowNum To foglio.LastRowNum
                righe.Add(foglio.GetRow(r))
            Next
            Dim presenti = righe.Where(Function(x) x IsNot Nothing AndAlso x.LastCellNum > 0).ToList()
            If presenti.Count = 0 Then
                JetMotore.Esegui(c, "CREATE TABLE [" & tabella & "] (F1 TEXT)")
                Return
            End If
            Dim primaColonna As Integer = presenti.Min(Function(x) CInt(x.FirstCellNum))
            Dim colonne As Integer = presenti.Max(Function(x) CInt(x.LastCellNum)) - primaColonna
            Dim cella = Function(riga As IRow, i As Integer) If(riga Is Nothing, Nothing, riga.GetCell(primaColonna + i))

            Dim nomi As New List(Of String)
            For i = 0 To colonne - 1
                Dim nome = ""
                Dim h = cella(righe(0), i)
                Dim th = Tipo(h)
                If th <> TipoCella.Vuota Then nome = Testo(h, th).Trim().Replace(".", "#")
                If nome = "" OrElse nomi.Contains(nome, StringComparer.OrdinalIgnoreCase) Then nome = "F" & (i + 1).ToString(CultureInfo.InvariantCulture)
                nomi.Add(nome)
            Next
            Dim dati = righe.Skip(1).ToList()

            Dim tipi(colonne - 1) As TipoCella
            For i = 0 To colonne - 1
                Dim colonna = i
                Dim visti = dati.Take(RigheDiProva).Select(Function(riga) Tipo(cella(riga, colonna))).Where(Function(t) t <> TipoCella.Vuota).ToList()
                If visti.Count = 0 Then
                    tipi(i) = TipoCella.Testo
                Else
                    tipi(i) = visti.GroupBy(Function(t) t).OrderByDescending(Function(g) g.Count()).ThenBy(Function(g) If(g.Key = TipoCella.Testo, 1, 0)).First().Key
                End If
            Next

            Dim dichiarati = tipi.Select(Function(t) If(t = TipoCella.Numero, "DOUBLE", If(t = TipoCella.Data, "DATETIME", If(t = TipoCella.SiNo, "YESNO", "LONGTEXT")))).ToArray()
            JetMotore.Esegui(c, "CREATE TABLE [" & tabella & "] (" & String.Join(", ", nomi.Select(Function(n, i) "[" & n & "] " & dichiarati(i))) & ")")
            Dim segnaposti = String.Join(", ", nomi.Select(Function(n) "?"))
            Using tr = c.BeginTransaction()
                Using k As New SqliteCommand("INSERT INTO [" & tabella & "] VALUES (" & segnaposti & ")", c)
                    For Each riga In dati
                        k.Parameters.Clear()
                        For i = 0 To colonne - 1
                            k.Parameters.Add(New SqliteParameter() With {.Value = Valore(cella(riga, i), tipi(i))})
                        Next
                        k.ExecuteNonQuery()
                    Next
                End Using
                tr.Commit()
            End Using
        End Sub

        ''' <summary>A cell's value for a column of the given type (Null when it has another type).</summary>
        Private Shared Function Valore(cella As ICell, colonna As TipoCella) As Object
            Dim t = Tipo(cella)
            If t = TipoCella.Vuota Then Return DBNull.Value
            If t = TipoCella.Testo AndAlso colonna = TipoCella.Testo Then Return cella.StringCellValue
            If t <> colonna Then Return DBNull.Value
            Select Case t
                Case TipoCella.Numero
                    Return cella.NumericCellValue
                Case TipoCella.Data
                    Return JetValori.TestoData(DateUtil.GetJavaDate(cella.NumericCellValue))
                Case Else
                    Return If(cella.BooleanCellValue, -1, 0)
            End Select
        End Function
    End Class

End Namespace
