' Stand-in for Microsoft Excel's automation server (ProgId "Excel.Application"), which BelneNix drives
' late-bound to export its grids (CreateObject("Excel.Application") in 35 forms). There is no Excel and no
' COM here; Mono's CreateObject creates this class from its ProgId instead. It keeps what the code writes
' (workbooks, worksheets, cells with values, number formats, bold, font and fill colours, column widths)
' as Excel would, and Workbook.SaveAs writes the file with NPOI: Excel 97-2003 for ".xls", Excel 2007+
' for ".xlsx" (the default, added when the name has no extension).
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Namespace Excel

    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application
        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks

        ''' <summary>Closes Excel: the workbooks not saved are lost.</summary>
        Public Sub Quit()
            Workbooks.Elenco.Clear()
        End Sub

        ''' <summary>The error Excel gives for a call it can't carry out.</summary>
        Friend Shared Function Errore() As COMException
            Return New COMException("Exception from HRESULT: 0x800A03EC", &H800A03EC)
        End Function
    End Class

    Public Class Workbooks
        Friend ReadOnly Elenco As New List(Of Workbook)
        Private ReadOnly m_Application As Application

        Friend Sub New(app As Application)
            m_Application = app
        End Sub

        ''' <summary>A new workbook with one empty sheet, named as in an Italian Excel.</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim w As New Workbook(m_Application, "Cartel" & (Elenco.Count + 1))
            Elenco.Add(w)
            Return w
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Elenco.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Workbook
            Get
                ' Only a number is taken here, as a position counted from 1: a workbook name makes
                ' CInt throw InvalidCastException and a number out of range throws
                ' ArgumentOutOfRangeException, whereas Excel also finds a workbook by its name and
                ' reports a bad index as a COMException.
                Return Elenco(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Workbook
        Public Sub New(app As Application, nome As String)
            Application = app
            Name = nome
            Worksheets = New Sheets(Me)
            Worksheets.Add()
        End Sub

        Public ReadOnly Property Application As Application
        Public Property Name As String
        Public ReadOnly Property Worksheets As Sheets

        Public ReadOnly Property Sheets As Sheets
            Get
                Return Worksheets
            End Get
        End Property

        ''' <summary>Writes the workbook to Filename: ".xls" as Excel 97-2003, anything else as .xlsx.</summary>
        Public Sub SaveAs(Filename As Object)
            Dim percorso = CStr(Filename)
            If Path.GetExtension(percorso) = "" Then percorso &= ".xlsx"
            Dim xls = String.Equals(Path.GetExtension(percorso), ".xls", StringComparison.OrdinalIgnoreCase)
            Dim wb As IWorkbook = If(xls, CType(New HSSFWorkbook(), IWorkbook), New XSSFWorkbook())
            Dim stili As New Dictionary(Of String, ICellStyle)
            For Each foglio In Worksheets.Elenco
                foglio.Scrivi(wb, stili)
            Next
            ' FileMode.Create replaces an existing file without asking, whereas Excel, with its
            ' alerts on, asks before replacing a file that already exists.
            Using f As New FileStream(percorso, FileMode.Create, FileAccess.Write)
                wb.Write(f)
            End Using
            Name = Path.GetFileName(percorso)
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Elenco As New List(Of Worksheet)
        Private ReadOnly m_Workbook As Workbook

        Friend Sub New(wb As Workbook)
            m_Workbook = wb
        End Sub

        Public Function Add() As Worksheet
            ' The new sheet goes to the end of the list, whereas Excel's Sheets.Add with no
            ' arguments puts it before the active sheet.
            Dim s As New Worksheet("Foglio" & (Elenco.Count + 1))
            Elenco.Add(s)
            Return s
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Elenco.Count
            End Get
        End Property

        ''' <summary>A sheet by number (from 1) or by name.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    For Each s In Elenco
                        If String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return s
                    Next
                    Throw Application.Errore()
                End If
                Dim i = CInt(Index)
                If i < 1 OrElse i > Elenco.Count Then Throw Application.Errore()
                Return Elenco(i - 1)
            End Get
        End Property
    End Class

    ''' <summary>What a cell holds: its value and its format.</summary>
    Friend Class Cella
        Public Valore As Object
        Public Formato As String = "General"
        Public Grassetto As Boolean
        Public ColoreCarattere As Color = Color.Empty
        Public ColoreSfondo As Color = Color.Empty
    End Class

    Public Class Worksheet
        Friend ReadOnly Celle As New SortedDictionary(Of Long, Cella)
        Friend ReadOnly Larghezze As New SortedDictionary(Of Integer, Double)

        Friend Sub New(nome As String)
            Name = nome
        End Sub

        Public Property Name As String

        ''' <summary>The cells of an address such as "A1", "B2:D2" or "A1:B1:C1" (the block from the first to the last cell named).</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                ' CStr accepts only address text, whereas Excel also accepts Range objects as
                ' Cell1 and Cell2; a Range passed here makes CStr throw.
                Dim indirizzo = CStr(Cell1)
                If Cell2 IsNot Nothing Then indirizzo &= ":" & CStr(Cell2)
                Return New Range(Me, indirizzo)
            End Get
        End Property

        Friend Shared Function Chiave(riga As Integer, colonna As Integer) As Long
            Return CLng(riga) * 100000L + colonna
        End Function

        Friend Function CellaIn(riga As Integer, colonna As Integer) As Cella
            Dim c As Cella = Nothing
            If Not Celle.TryGetValue(Chiave(riga, colonna), c) Then
                c = New Cella
                Celle(Chiave(riga, colonna)) = c
            End If
            Return c
        End Function

        Friend Sub Scrivi(wb As IWorkbook, stili As Dictionary(Of String, ICellStyle))
            Dim sh = wb.CreateSheet(Name)
            For Each kv In Larghezze
                sh.SetColumnWidth(kv.Key - 1, CInt(Math.Min(255, kv.Value) * 256))
            Next
            For Each kv In Celle
                Dim riga = CInt(kv.Key \ 100000L), colonna = CInt(kv.Key Mod 100000L)
                Dim r = If(sh.GetRow(riga - 1), sh.CreateRow(riga - 1))
                Dim c = r.CreateCell(colonna - 1)
                Dim v = kv.Value.Valore
                Dim formato = kv.Value.Formato
                If TypeOf v Is Date Then
                    c.SetCellValue(CDate(v))
                    If formato = "General" Then formato = If(CDate(v).TimeOfDay = TimeSpan.Zero, "dd/mm/yyyy", "dd/mm/yyyy hh:mm:ss")
                ElseIf TypeOf v Is Boolean Then
                    c.SetCellValue(CBool(v))
                ElseIf v IsNot Nothing AndAlso TypeOf v IsNot String Then
                    c.SetCellValue(Convert.ToDouble(v, CultureInfo.InvariantCulture))
                ElseIf v IsNot Nothing Then
                    c.SetCellValue(CStr(v))
                End If
                c.CellStyle = Stile(wb, stili, formato, kv.Value)
            Next
        End Sub

        Private Shared Function Stile(wb As IWorkbook, stili As Dictionary(Of String, ICellStyle), formato As String, cella As Cella) As ICellStyle
            Dim chiave = formato & "|" & cella.Grassetto & "|" & cella.ColoreCarattere.ToArgb() & "|" & cella.ColoreSfondo.ToArgb()
            Dim s As ICellStyle = Nothing
            If stili.TryGetValue(chiave, s) Then Return s
            s = wb.CreateCellStyle()
            If formato <> "General" Then s.DataFormat = wb.CreateDataFormat().GetFormat(formato)
            If cella.Grassetto OrElse Not cella.ColoreCarattere.IsEmpty Then
                Dim f = wb.CreateFont()
                f.IsBold = cella.Grassetto
                If Not cella.ColoreCarattere.IsEmpty Then
                    If TypeOf f Is XSSFFont Then
                        CType(f, XSSFFont).SetColor(New XSSFColor(Rgb(cella.ColoreCarattere)))
                    Else
                        f.Color = Tavolozza(CType(wb, HSSFWorkbook), cella.ColoreCarattere)
                    End If
                End If
                s.SetFont(f)
            End If
            If Not cella.ColoreSfondo.IsEmpty Then
                If TypeOf s Is XSSFCellStyle Then
                    CType(s, XSSFCellStyle).SetFillForegroundColor(New XSSFColor(Rgb(cella.ColoreSfondo)))
                Else
                    s.FillForegroundColor = Tavolozza(CType(wb, HSSFWorkbook), cella.ColoreSfondo)
                End If
                s.FillPattern = FillPattern.SolidForeground
            End If
            stili(chiave) = s
            Return s
        End Function

        Private Shared Function Rgb(c As Color) As Byte()
            Return New Byte() {255, c.R, c.G, c.B}
        End Function

        ''' <summary>Excel 97-2003 files know colours only by palette index: the nearest one.</summary>
        Private Shared Function Tavolozza(wb As HSSFWorkbook, c As Color) As Short
            Return wb.GetCustomPalette().FindSimilarColor(c.R, c.G, c.B).Indexed
        End Function
    End Class

    Public Class Range
        Private ReadOnly m_Foglio As Worksheet
        Private ReadOnly m_Riga1, m_Colonna1, m_Riga2, m_Colonna2 As Integer

        Friend Sub New(foglio As Worksheet, indirizzo As String)
            m_Foglio = foglio
            ' Excel joins cells named with ":" into the block that holds them all: "A1:B1:E1" is A1 to E1.
            m_Riga1 = Integer.MaxValue : m_Colonna1 = Integer.MaxValue
            For Each parte In indirizzo.Split(":"c)
                ' Only single-cell addresses pass, with or without $. Excel also accepts defined
                ' names, whole columns or rows such as "A:A" or "1:1", and comma-separated unions,
                ' and all of these raise the error here.
                Dim m = Regex.Match(parte.Trim(), "^\$?([A-Za-z]{1,3})\$?([0-9]{1,7})$")
                If Not m.Success Then Throw Application.Errore()
                Dim colonna = 0
                For Each ch In m.Groups(1).Value.ToUpperInvariant()
                    colonna = colonna * 26 + (AscW(ch) - AscW("A"c) + 1)
                Next
                Dim riga = CInt(m.Groups(2).Value)
                If riga < 1 OrElse riga > 1048576 OrElse colonna > 16384 Then Throw Application.Errore()
                m_Riga1 = Math.Min(m_Riga1, riga) : m_Riga2 = Math.Max(m_Riga2, riga)
                m_Colonna1 = Math.Min(m_Colonna1, colonna) : m_Colonna2 = Math.Max(m_Colonna2, colonna)
            Next
        End Sub

        Friend Iterator Function Celle() As IEnumerable(Of Cella)
            For r = m_Riga1 To m_Riga2
                For c = m_Colonna1 To m_Colonna2
                    Yield m_Foglio.CellaIn(r, c)
                Next
            Next
        End Function

        ''' <summary>The value of the first cell; setting it fills every cell of the range. Text written into a
        ''' cell not formatted as text ("@") is taken as Excel takes typed text: a number or a date when it reads as one.</summary>
        Public Property Value As Object
            Get
                ' A block of several cells gives only its first cell's value, whereas Excel gives
                ' a two-dimensional array of every cell's value.
                Return m_Foglio.CellaIn(m_Riga1, m_Colonna1).Valore
            End Get
            Set(v As Object)
                For Each c In Celle()
                    ' An array assigned here is stored whole in each cell, whereas Excel spreads a
                    ' two-dimensional array over the block, one element per cell.
                    c.Valore = Interpreta(v, c.Formato)
                Next
            End Set
        End Property

        Private Shared Function Interpreta(v As Object, formato As String) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
            If TypeOf v IsNot String Then Return v
            Dim s = CStr(v)
            If formato = "@" OrElse s.Trim() = "" Then Return s
            Dim d As Double
            If Double.TryParse(s, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Return d
            Dim dt As Date
            If s.Contains(CultureInfo.CurrentCulture.DateTimeFormat.DateSeparator) AndAlso
               Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, dt) Then Return dt
            Return s
        End Function

        Public Property NumberFormat As Object
            Get
                ' Like the other getters in this file, it reads only the first cell, whereas Excel
                ' gives Null when the cells of the range differ.
                Return m_Foglio.CellaIn(m_Riga1, m_Colonna1).Formato
            End Get
            Set(v As Object)
                For Each c In Celle()
                    c.Formato = CStr(v)
                Next
            End Set
        End Property

        ''' <summary>Width, in characters, of the range's columns.</summary>
        Public Property ColumnWidth As Object
            Get
                Dim l As Double = 8.43
                m_Foglio.Larghezze.TryGetValue(m_Colonna1, l)
                Return l
            End Get
            Set(v As Object)
                For c = m_Colonna1 To m_Colonna2
                    m_Foglio.Larghezze(c) = CDbl(v)
                Next
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        ''' <summary>A colour as the code passes it: a System.Drawing.Color, or a number in Excel's (OLE, BGR) form.</summary>
        Friend Shared Function Colore(v As Object) As Color
            If TypeOf v Is Color Then Return CType(v, Color)
            Return ColorTranslator.FromOle(CInt(v))
        End Function
    End Class

    Public Class Font
        Private ReadOnly m_Range As Range
        Friend Sub New(r As Range)
            m_Range = r
        End Sub

        Public Property Bold As Object
            Get
                Return m_Range.Celle().First().Grassetto
            End Get
            Set(v As Object)
                For Each c In m_Range.Celle()
                    c.Grassetto = CBool(v)
                Next
            End Set
        End Property

        Public Property Color As Object
            Get
                Dim c = m_Range.Celle().First().ColoreCarattere
                Return ColorTranslator.ToOle(If(c.IsEmpty, System.Drawing.Color.Black, c))
            End Get
            Set(v As Object)
                Dim colore = Range.Colore(v)
                For Each c In m_Range.Celle()
                    c.ColoreCarattere = colore
                Next
            End Set
        End Property
    End Class

    Public Class Interior
        Private ReadOnly m_Range As Range
        Friend Sub New(r As Range)
            m_Range = r
        End Sub

        Public Property Color As Object
            Get
                Dim c = m_Range.Celle().First().ColoreSfondo
                Return ColorTranslator.ToOle(If(c.IsEmpty, System.Drawing.Color.White, c))
            End Get
            Set(v As Object)
                Dim colore = Range.Colore(v)
                For Each c In m_Range.Celle()
                    c.ColoreSfondo = colore
                Next
            End Set
        End Property
    End Class

End Namespace
