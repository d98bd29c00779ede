' Stand-in for System.Windows.Forms.DataVisualization.Charting.Chart (the chart control of .NET Framework
' 4.8), used by BelneNix's main window (F_PrimoAvvio) and its analysis charts (F_Analisi). Mono ships that
' assembly as an empty shell that throws, so this plain control keeps the same namespace and members and
' draws the series itself with GDI+: columns/bars, lines/splines, areas and pies, with titles, legend,
' the value axis with its grid and number format, the category labels and the point labels
' ("#VAL{N2}", "#VALX"...). Printing.PrintDocument prints the chart on one page.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>The chart control's default palette (BrightPastel), for series without a colour.</summary>
        Private Shared ReadOnly Tavolozza As Color() = {
            Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10),
            Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105),
            Color.FromArgb(255, 227, 130), Color.FromArgb(18, 156, 221), Color.FromArgb(202, 107, 75),
            Color.FromArgb(0, 92, 219), Color.FromArgb(243, 210, 136), Color.FromArgb(80, 99, 129),
            Color.FromArgb(241, 185, 168), Color.FromArgb(224, 131, 10), Color.FromArgb(120, 147, 190)}

        Private ReadOnly m_Radice As New Radice(Me)
        Private m_InInizializzazione As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
            ChartAreas = New ChartAreaCollection(m_Radice)
            Series = New SeriesCollection(m_Radice)
            Legends = New LegendCollection(m_Radice)
            Titles = New TitleCollection(m_Radice)
            BorderSkin = New BorderSkin With {.Contenitore = m_Radice}
            Printing = New PrintingManager(Me)
        End Sub

        Public ReadOnly Property ChartAreas As ChartAreaCollection
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property Legends As LegendCollection
        Public ReadOnly Property Titles As TitleCollection
        Public ReadOnly Property BorderSkin As BorderSkin
        Public ReadOnly Property Printing As PrintingManager
        Public Property BorderlineColor As Color = Color.Black

        ''' <summary>Forgets the axis scale computed for the previous data: this chart computes it anew at every paint.</summary>
        Public Sub ResetAutoValues()
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            m_InInizializzazione = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            m_InInizializzazione = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If m_InInizializzazione Then Return
            Disegna(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>Draws the whole chart into the rectangle r.</summary>
        Friend Sub Disegna(g As Graphics, r As Rectangle)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using sfondo As New SolidBrush(BackColor)
                g.FillRectangle(sfondo, r)
            End Using
            Dim resto As RectangleF = r
            DisegnaTitoli(g, r, resto)
            DisegnaLegenda(g, resto)
            ' Only the first chart area is laid out and drawn, and every enabled series whose
            ' ChartArea is empty, matches it or names no existing area is drawn in it, whereas the
            ' real Chart draws each of its areas separately with its own series.
            Dim area = If(ChartAreas.Count > 0, ChartAreas(0), New ChartArea("ChartArea1"))
            ' The area keeps a small margin inside what titles and legend leave free.
            Dim margine = Math.Min(resto.Width, resto.Height) * 0.03!
            resto.Inflate(-margine, -margine)
            If resto.Width < 10 OrElse resto.Height < 10 Then Return
            Dim serieDisegnate = SerieDellArea(area)
            If serieDisegnate.Count > 0 AndAlso (serieDisegnate(0).ChartType = SeriesChartType.Pie OrElse serieDisegnate(0).ChartType = SeriesChartType.Doughnut) Then
                DisegnaTorta(g, resto, serieDisegnate(0))
            Else
                DisegnaAssi(g, resto, area, serieDisegnate)
            End If
        End Sub

        Private Function SerieDellArea(area As ChartArea) As List(Of Series)
            Dim l As New List(Of Series)
            For Each s In Series
                If s.Enabled AndAlso (s.ChartArea = "" OrElse s.ChartArea = area.Name OrElse ChartAreas.IndexOf(s.ChartArea) < 0) Then l.Add(s)
            Next
            Return l
        End Function

        Private Function ColoreSerie(s As Series) As Color
            If Not s.Color.IsEmpty Then Return s.Color
            Return Tavolozza(Series.IndexOf(s) Mod Tavolozza.Length)
        End Function

        Private Sub DisegnaTitoli(g As Graphics, r As Rectangle, ByRef resto As RectangleF)
            For Each t In Titles
                If Not t.Visible OrElse String.IsNullOrEmpty(t.Text) Then Continue For
                Dim misura = g.MeasureString(t.Text, t.Font)
                Dim verticale = t.TextOrientation = TextOrientation.Rotated90 OrElse t.TextOrientation = TextOrientation.Rotated270 OrElse
                    (t.TextOrientation = TextOrientation.Auto AndAlso (t.Docking = Docking.Left OrElse t.Docking = Docking.Right))
                Dim rt As RectangleF
                If Not t.Position.Auto Then
                    rt = New RectangleF(r.X + r.Width * t.Position.X / 100, r.Y + r.Height * t.Position.Y / 100,
                                        r.Width * t.Position.Width / 100, r.Height * t.Position.Height / 100)
                    ' The area keeps clear of a placed title on the side it is docked to.
                    Dim meta = misura.Height / 2 + 2
                    Select Case t.Docking
                        Case Docking.Left
                            Dim x = rt.X + rt.Width / 2 + meta
                            If x > resto.X Then resto.Width -= x - resto.X : resto.X = x
                        Case Docking.Right
                            Dim x = rt.X + rt.Width / 2 - meta
                            If x < resto.Right Then resto.Width = x - resto.X
                        Case Docking.Bottom
                            Dim y = rt.Y + rt.Height / 2 - meta
                            If y < resto.Bottom Then resto.Height = y - resto.Y
                        Case Else
                            Dim y = rt.Y + rt.Height / 2 + meta
                            If y > resto.Y Then resto.Height -= y - resto.Y : resto.Y = y
                    End Select
                Else
                    Dim spessore = misura.Height + 4
                    Select Case t.Docking
                        Case Docking.Top
                            rt = New RectangleF(resto.X, resto.Y, resto.Width, spessore)
                            resto.Y += spessore : resto.Height -= spessore
                        Case Docking.Bottom
                            rt = New RectangleF(resto.X, resto.Bottom - spessore, resto.Width, spessore)
                            resto.Height -= spessore
                        Case Docking.Left
                            rt = New RectangleF(resto.X, resto.Y, spessore, resto.Height)
                            resto.X += spessore : resto.Width -= spessore
                        Case Else
                            rt = New RectangleF(resto.Right - spessore, resto.Y, spessore, resto.Height)
                            resto.Width -= spessore
                    End Select
                End If
                ' TextOrientation.Stacked falls through to horizontal text here, while the real
                ' chart stacks the title's characters one under another.
                Dim angolo = If(Not verticale, 0, If(t.TextOrientation = TextOrientation.Rotated90, 90, 270))
                TestoCentrato(g, t.Text, t.Font, t.ForeColor, rt, angolo)
            Next
        End Sub

        Private Sub DisegnaLegenda(g As Graphics, ByRef resto As RectangleF)
            ' Only the first legend is drawn and it always goes on the right edge, ignoring its
            ' Docking and each series' Legend name, unlike the real chart, which places each
            ' legend where it is docked.
            If Legends.Count = 0 OrElse Not Legends(0).Enabled Then Return
            Dim legenda = Legends(0)
            Dim voci As New List(Of Series)
            For Each s In Series
                If s.Enabled AndAlso s.IsVisibleInLegend Then voci.Add(s)
            Next
            If voci.Count = 0 Then Return
            Dim larghezza = 0.0!
            Dim altezza = g.MeasureString("Ag", legenda.Font).Height
            For Each s In voci
                larghezza = Math.Max(larghezza, g.MeasureString(TestoLegenda(s), legenda.Font).Width)
            Next
            larghezza += altezza * 2 + 8
            Dim x = resto.Right - larghezza
            Dim y = resto.Y + (resto.Height - altezza * voci.Count) / 2
            resto.Width -= larghezza
            Using testo As New SolidBrush(legenda.ForeColor)
                For Each s In voci
                    Using b As New SolidBrush(ColoreSerie(s))
                        g.FillRectangle(b, x + 2, y + altezza * 0.2!, altezza * 1.5!, altezza * 0.6!)
                    End Using
                    g.DrawString(TestoLegenda(s), legenda.Font, testo, x + altezza * 1.5! + 6, y)
                    y += altezza
                Next
            End Using
        End Sub

        Private Shared Function TestoLegenda(s As Series) As String
            Return If(s.LegendText <> "", s.LegendText, s.Name)
        End Function

        ''' <summary>Value axis (Y) with grid and labels, category axis (X) with the points' labels, then the series.</summary>
        Private Sub DisegnaAssi(g As Graphics, resto As RectangleF, area As ChartArea, serie As List(Of Series))
            ' Scale: from zero (or the lowest value) to the highest value, in 1-2-5 steps.
            Dim minimo = 0.0, massimo = 0.0, categorie = 0
            For Each s In serie
                categorie = Math.Max(categorie, s.Points.Count)
                For Each p In s.Points
                    If p.IsEmpty Then Continue For
                    minimo = Math.Min(minimo, p.YValues(0))
                    massimo = Math.Max(massimo, p.YValues(0))
                Next
            Next
            If massimo = minimo Then massimo = minimo + 1
            Dim passo = PassoScala((massimo - minimo) / 5)
            minimo = Math.Floor(minimo / passo) * passo
            massimo = Math.Ceiling(massimo / passo) * passo

            Dim assey = area.AxisY, assex = area.AxisX
            Dim conAsseY = assey.Enabled <> AxisEnabled.False
            Dim conAsseX = assex.Enabled <> AxisEnabled.False
            Dim fontY = assey.LabelStyle.Font, fontX = assex.LabelStyle.Font
            Dim larghezzaEtichette = 0.0!
            If conAsseY Then
                Dim v = minimo
                Do While v <= massimo + passo / 2
                    larghezzaEtichette = Math.Max(larghezzaEtichette, g.MeasureString(FormatoNumero(v, assey.LabelStyle.Format), fontY).Width)
                    v += passo
                Loop
            End If
            Dim altezzaEtichette = If(conAsseX, g.MeasureString("Ag", fontX).Height, 0)
            ' Room above the highest value for the point labels (their length when turned).
            Dim sopra = 0.0!
            For Each s In serie
                For Each p In s.Points
                    Dim modello = If(p.Label <> "", p.Label, s.Label)
                    If modello = "" Then Continue For
                    Dim m = g.MeasureString(TestoEtichetta(modello, s, p, 0), s.Font)
                    sopra = Math.Max(sopra, If(s.LabelAngle <> 0, m.Width, m.Height))
                Next
            Next
            Dim piano As New RectangleF(resto.X + larghezzaEtichette + 4, resto.Y + 4 + sopra, resto.Width - larghezzaEtichette - 8, resto.Height - altezzaEtichette - 8 - sopra)
            If piano.Width < 10 OrElse piano.Height < 10 Then Return
            If Not area.BackColor.IsEmpty Then
                Using b As New SolidBrush(area.BackColor)
                    g.FillRectangle(b, piano)
                End Using
            End If
            Dim yPixel = Function(v As Double) CSng(piano.Bottom - (v - minimo) / (massimo - minimo) * piano.Height)

            If conAsseY Then
                Using griglia As New Pen(assey.MajorGrid.LineColor, assey.MajorGrid.LineWidth), testo As New SolidBrush(assey.LabelStyle.ForeColor)
                    Dim v = minimo
                    Do While v <= massimo + passo / 2
                        Dim y = yPixel(v)
                        If assey.MajorGrid.Enabled Then g.DrawLine(griglia, piano.Left, y, piano.Right, y)
                        Dim etichetta = FormatoNumero(v, assey.LabelStyle.Format)
                        Dim m = g.MeasureString(etichetta, fontY)
                        g.DrawString(etichetta, fontY, testo, piano.Left - m.Width - 2, y - m.Height / 2)
                        v += passo
                    Loop
                End Using
            End If
            If categorie = 0 Then Return

            ' Categories: one slot per point index, labelled by the axis label (or the X value) of the first series that has it.
            Dim slot = piano.Width / categorie
            Dim xCentro = Function(i As Integer) piano.Left + slot * (i + 0.5!)
            If conAsseX Then
                ' The X axis grid pen is created but no vertical grid line is ever drawn in this
                ' stub, while the real chart draws the X axis major grid when it is enabled.
                Using griglia As New Pen(assex.MajorGrid.LineColor, assex.MajorGrid.LineWidth), testo As New SolidBrush(assex.LabelStyle.ForeColor), asse As New Pen(assex.LineColor)
                    g.DrawLine(asse, piano.Left, piano.Bottom, piano.Right, piano.Bottom)
                    Dim larghezzaMassima = 0.0!
                    For i = 0 To categorie - 1
                        larghezzaMassima = Math.Max(larghezzaMassima, g.MeasureString(EtichettaCategoria(serie, i), fontX).Width)
                    Next
                    ' Labels that don't fit their slot are shown every n-th, as the chart does.
                    Dim ogni = Math.Max(1, CInt(Math.Ceiling(larghezzaMassima / slot)))
                    For i = 0 To categorie - 1 Step ogni
                        Dim etichetta = EtichettaCategoria(serie, i)
                        Dim m = g.MeasureString(etichetta, fontX)
                        g.DrawString(etichetta, fontX, testo, xCentro(i) - m.Width / 2, piano.Bottom + 2)
                    Next
                End Using
            End If

            Dim colonne = serie.Where(Function(s) EColonna(s.ChartType)).ToList()
            Dim larghezzaColonna = slot * 0.8! / Math.Max(1, colonne.Count)
            Dim zero = yPixel(Math.Max(minimo, Math.Min(0, massimo)))
            Dim etichette As New List(Of Tuple(Of Series, PointF()))
            For Each s In serie
                If s.Points.Count = 0 Then Continue For
                Dim colore = ColoreSerie(s)
                Dim punti(s.Points.Count - 1) As PointF
                For i = 0 To s.Points.Count - 1
                    punti(i) = New PointF(xCentro(i), yPixel(s.Points(i).YValues(0)))
                Next
                Select Case s.ChartType
                    ' StepLine is drawn with straight segments between points, like Line, while
                    ' the real chart draws it as horizontal and vertical steps.
                    Case SeriesChartType.Line, SeriesChartType.FastLine, SeriesChartType.StepLine, SeriesChartType.Spline
                        Using p As New Pen(colore, Math.Max(2, s.BorderWidth))
                            If punti.Length = 1 Then
                                g.FillEllipse(New SolidBrush(colore), punti(0).X - 3, punti(0).Y - 3, 6, 6)
                            ElseIf s.ChartType = SeriesChartType.Spline Then
                                g.DrawCurve(p, punti, 0.5!)
                            Else
                                g.DrawLines(p, punti)
                            End If
                        End Using
                    ' Bubble points get the same fixed 8-pixel dot as Point here, while the real
                    ' chart sizes each bubble by the point's second Y value.
                    Case SeriesChartType.Point, SeriesChartType.FastPoint, SeriesChartType.Bubble
                        Using b As New SolidBrush(colore)
                            For Each pt In punti
                                g.FillEllipse(b, pt.X - 4, pt.Y - 4, 8, 8)
                            Next
                        End Using
                    ' StackedArea and StackedArea100 are filled from zero like plain areas, each
                    ' over the others, without adding up the series or scaling them to 100 percent
                    ' as the real chart does.
                    Case SeriesChartType.Area, SeriesChartType.SplineArea, SeriesChartType.StackedArea, SeriesChartType.StackedArea100
                        Using percorso As New GraphicsPath, b As New SolidBrush(colore)
                            If s.ChartType = SeriesChartType.SplineArea AndAlso punti.Length > 1 Then
                                percorso.AddCurve(punti, 0.5!)
                            ElseIf punti.Length > 1 Then
                                percorso.AddLines(punti)
                            Else
                                percorso.AddLine(punti(0).X - slot / 4, punti(0).Y, punti(0).X + slot / 4, punti(0).Y)
                            End If
                            Dim ultimo = percorso.GetLastPoint(), primo = percorso.PathPoints(0)
                            percorso.AddLine(ultimo.X, ultimo.Y, ultimo.X, zero)
                            percorso.AddLine(ultimo.X, zero, primo.X, zero)
                            percorso.CloseFigure()
                            g.FillPath(b, percorso)
                        End Using
                    ' Bar, StackedBar and the stacked column types all fall here and are drawn as
                    ' vertical columns side by side, while the real chart draws Bar types
                    ' horizontally and piles stacked series on one another.
                    Case Else
                        Dim k = colonne.IndexOf(s)
                        Using b As New SolidBrush(colore)
                            For i = 0 To punti.Length - 1
                                Dim x = piano.Left + slot * i + slot * 0.1! + larghezzaColonna * Math.Max(0, k)
                                g.FillRectangle(b, x, Math.Min(punti(i).Y, zero), larghezzaColonna, Math.Abs(zero - punti(i).Y))
                                punti(i).X = x + larghezzaColonna / 2
                            Next
                        End Using
                End Select
                etichette.Add(Tuple.Create(s, punti))
            Next
            ' Point labels last, so that no series covers another's labels.
            For Each e In etichette
                DisegnaEtichettePunti(g, e.Item1, e.Item2)
            Next
        End Sub

        Private Shared Function EColonna(t As SeriesChartType) As Boolean
            Select Case t
                Case SeriesChartType.Line, SeriesChartType.FastLine, SeriesChartType.StepLine, SeriesChartType.Spline,
                     SeriesChartType.Point, SeriesChartType.FastPoint, SeriesChartType.Bubble,
                     SeriesChartType.Area, SeriesChartType.SplineArea, SeriesChartType.StackedArea, SeriesChartType.StackedArea100
                    Return False
            End Select
            Return True
        End Function

        Private Shared Function EtichettaCategoria(serie As List(Of Series), i As Integer) As String
            For Each s In serie
                If i < s.Points.Count Then
                    Dim p = s.Points(i)
                    Return If(p.AxisLabel <> "", p.AxisLabel, If(p.XValue = 0, CStr(i + 1), p.XValue.ToString()))
                End If
            Next
            Return ""
        End Function

        Private Sub DisegnaEtichettePunti(g As Graphics, s As Series, punti As PointF())
            Dim totale = s.Points.Sum(Function(p) p.YValues(0))
            Using testo As New SolidBrush(s.LabelForeColor)
                For i = 0 To s.Points.Count - 1
                    Dim modello = If(s.Points(i).Label <> "", s.Points(i).Label, s.Label)
                    If modello = "" Then Continue For
                    Dim etichetta = TestoEtichetta(modello, s, s.Points(i), totale)
                    Dim m = g.MeasureString(etichetta, s.Font)
                    Dim stato = g.Save()
                    g.TranslateTransform(punti(i).X, punti(i).Y - 2)
                    If s.LabelAngle <> 0 Then
                        g.RotateTransform(-s.LabelAngle)
                        g.DrawString(etichetta, s.Font, testo, 0, -m.Height / 2)
                    Else
                        g.DrawString(etichetta, s.Font, testo, -m.Width / 2, -m.Height)
                    End If
                    g.Restore(stato)
                Next
            End Using
        End Sub

        ''' <summary>Replaces the chart keywords of a label: #VALX, #VALY, #VAL, #PERCENT, #SERIESNAME, #AXISLABEL, #INDEX, #LEGENDTEXT, each with an optional {format}.</summary>
        Friend Shared Function TestoEtichetta(modello As String, s As Series, p As DataPoint, totale As Double) As String
            Return Regex.Replace(modello, "#(VALX|VALY|VAL|PERCENT|SERIESNAME|SER|AXISLABEL|INDEX|LEGENDTEXT)(\{([^}]*)\})?",
                Function(m)
                    Dim formato = m.Groups(3).Value
                    Select Case m.Groups(1).Value
                        Case "VALX"
                            If p.AxisLabel <> "" Then Return p.AxisLabel
                            Return FormatoNumero(p.XValue, formato)
                        Case "VALY", "VAL"
                            Return FormatoNumero(p.YValues(0), formato)
                        Case "PERCENT"
                            Return FormatoNumero(If(totale = 0, 0, p.YValues(0) / totale), If(formato = "", "P2", formato))
                        Case "SERIESNAME", "SER"
                            Return s.Name
                        Case "LEGENDTEXT"
                            Return TestoLegenda(s)
                        Case "INDEX"
                            Return CStr(s.Points.IndexOf(p))
                        Case Else
                            Return p.AxisLabel
                    End Select
                End Function)
        End Function

        Private Shared Function FormatoNumero(v As Double, formato As String) As String
            If String.IsNullOrEmpty(formato) Then Return v.ToString()
            Return v.ToString(formato)
        End Function

        Private Shared Function PassoScala(grezzo As Double) As Double
            If grezzo <= 0 Then Return 1
            Dim potenza = Math.Pow(10, Math.Floor(Math.Log10(grezzo)))
            For Each f In {1.0, 2.0, 5.0, 10.0}
                If grezzo <= f * potenza Then Return f * potenza
            Next
            Return 10 * potenza
        End Function

        Private Sub DisegnaTorta(g As Graphics, resto As RectangleF, s As Series)
            Dim totale = s.Points.Sum(Function(p) Math.Abs(p.YValues(0)))
            If totale = 0 Then Return
            Dim lato = Math.Min(resto.Width, resto.Height)
            Dim cerchio As New RectangleF(resto.X + (resto.Width - lato) / 2, resto.Y + (resto.Height - lato) / 2, lato, lato)
            Dim inizio = -90.0!
            Using testo As New SolidBrush(s.LabelForeColor)
                For i = 0 To s.Points.Count - 1
                    Dim p = s.Points(i)
                    Dim ampiezza = CSng(Math.Abs(p.YValues(0)) / totale * 360)
                    Using b As New SolidBrush(If(p.Color.IsEmpty, Tavolozza(i Mod Tavolozza.Length), p.Color))
                        g.FillPie(b, cerchio.X, cerchio.Y, cerchio.Width, cerchio.Height, inizio, ampiezza)
                    End Using
                    Dim modello = If(p.Label <> "", p.Label, If(s.Label <> "", s.Label, "#AXISLABEL"))
                    Dim etichetta = TestoEtichetta(modello, s, p, totale)
                    Dim medio = (inizio + ampiezza / 2) * Math.PI / 180
                    Dim m = g.MeasureString(etichetta, s.Font)
                    g.DrawString(etichetta, s.Font, testo, CSng(cerchio.X + lato / 2 + Math.Cos(medio) * lato / 3 - m.Width / 2),
                                 CSng(cerchio.Y + lato / 2 + Math.Sin(medio) * lato / 3 - m.Height / 2))
                    inizio += ampiezza
                Next
            End Using
            If s.ChartType = SeriesChartType.Doughnut Then
                Using b As New SolidBrush(BackColor)
                    g.FillEllipse(b, cerchio.X + lato * 0.3!, cerchio.Y + lato * 0.3!, lato * 0.4!, lato * 0.4!)
                End Using
            End If
        End Sub

        Private Shared Sub TestoCentrato(g As Graphics, testo As String, font As Font, colore As Color, r As RectangleF, angolo As Integer)
            Dim m = g.MeasureString(testo, font)
            Dim stato = g.Save()
            g.TranslateTransform(r.X + r.Width / 2, r.Y + r.Height / 2)
            g.RotateTransform(angolo)
            Using b As New SolidBrush(colore)
                g.DrawString(testo, font, b, -m.Width / 2, -m.Height / 2)
            End Using
            g.Restore(stato)
        End Sub

        ''' <summary>Root of the element tree: its chart is this control.</summary>
        Private Class Radice
            Inherits ChartElement
            Private ReadOnly m_Grafico As Chart
            Public Sub New(grafico As Chart)
                m_Grafico = grafico
            End Sub
            Friend Overrides ReadOnly Property Grafico As Chart
                Get
                    Return m_Grafico
                End Get
            End Property
        End Class

    End Class

    ''' <summary>Prints the chart: PrintDocument draws it on the page, scaled into the margins.</summary>
    Public Class PrintingManager
        Private ReadOnly m_Grafico As Chart
        Public Sub New(grafico As Chart)
            m_Grafico = grafico
            PrintDocument = New PrintDocument
            AddHandler PrintDocument.PrintPage, AddressOf StampaPagina
        End Sub

        Public Property PrintDocument As PrintDocument

        Private Sub StampaPagina(sender As Object, e As PrintPageEventArgs)
            Dim dimensione = If(m_Grafico.Width > 0 AndAlso m_Grafico.Height > 0, m_Grafico.Size, New Size(600, 400))
            Dim scala = Math.Min(e.MarginBounds.Width / dimensione.Width, e.MarginBounds.Height / dimensione.Height)
            Dim stato = e.Graphics.Save()
            e.Graphics.TranslateTransform(e.MarginBounds.X, e.MarginBounds.Y)
            e.Graphics.ScaleTransform(CSng(scala), CSng(scala))
            m_Grafico.Disegna(e.Graphics, New Rectangle(Point.Empty, dimensione))
            e.Graphics.Restore(stato)
            e.HasMorePages = False
        End Sub
    End Class

End Namespace
