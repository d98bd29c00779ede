' Stand-in for System.Windows.Forms.DataVisualization.Charting (the chart control of .NET Framework 4.8):
' the elements of a chart (areas, axes, series, points, legends, titles) and their collections, with
' the members BelneNix sets (F_PrimoAvvio's and F_Analisi's designers, F_Analisi.6.vb). Mono ships that
' assembly as an empty shell, so a chart could not even be created there. Chart.vb draws them.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Globalization

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum

    Public Enum IntervalAutoMode
        FixedCount
        VariableCount
    End Enum

    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum

    Public Enum TextOrientation
        Auto
        Horizontal
        Rotated90
        Rotated270
        Stacked
    End Enum

    Public Enum SeriesChartType
        Point
        FastPoint
        Bubble
        Line
        Spline
        StepLine
        FastLine
        Bar
        StackedBar
        StackedBar100
        Column
        StackedColumn
        StackedColumn100
        Area
        SplineArea
        StackedArea
        StackedArea100
        Pie
        Doughnut
    End Enum

    ''' <summary>Base of every part of a chart: a change asks the chart that holds it to repaint.</summary>
    Public MustInherit Class ChartElement
        Friend Contenitore As ChartElement
        Friend Overridable ReadOnly Property Grafico As Chart
            Get
                Return If(Contenitore Is Nothing, Nothing, Contenitore.Grafico)
            End Get
        End Property
        ''' <summary>
        ''' Only Title.Text calls this, so setting any other element property leaves the screen
        ''' unchanged until something else repaints, whereas the real chart elements invalidate the
        ''' chart whenever a property changes.
        ''' </summary>
        Protected Sub Cambiato()
            Dim c = Grafico
            If c IsNot Nothing Then c.Invalidate()
        End Sub
    End Class

    Public MustInherit Class ChartNamedElement
        Inherits ChartElement
        Public Property Name As String = ""
    End Class

    ''' <summary>Collection of chart elements that repaints the chart when it changes.</summary>
    Public Class ChartElementCollection(Of T As ChartElement)
        Inherits Collection(Of T)
        Friend Proprietario As ChartElement
        Friend Sub New(proprietario As ChartElement)
            Me.Proprietario = proprietario
        End Sub
        Private Sub Ridisegna()
            Dim c = If(Proprietario Is Nothing, Nothing, Proprietario.Grafico)
            If c IsNot Nothing Then c.Invalidate()
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            item.Contenitore = Proprietario
            Ridisegna()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            item.Contenitore = Proprietario
            Ridisegna()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Ridisegna()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Ridisegna()
        End Sub
    End Class

    ''' <summary>Collection whose elements can also be reached by name: Series("Vendite").</summary>
    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits ChartElementCollection(Of T)
        Friend Sub New(proprietario As ChartElement)
            MyBase.New(proprietario)
        End Sub
        Default Public Overloads Property Item(name As String) As T
            Get
                Dim i = IndexOf(name)
                If i < 0 Then Throw New ArgumentException("A chart element with the name '" & name & "' could not be found in the '" & GetType(T).Name & "Collection'.")
                Return Me(i)
            End Get
            Set(value As T)
                Dim i = IndexOf(name)
                If i < 0 Then Add(value) Else Me(i) = value
            End Set
        End Property
        Public Overloads Function IndexOf(name As String) As Integer
            For i = 0 To Count - 1
                If String.Equals(Me(i).Name, name, StringComparison.Ordinal) Then Return i
            Next
            Return -1
        End Function
        Public Function FindByName(name As String) As T
            Dim i = IndexOf(name)
            Return If(i < 0, Nothing, Me(i))
        End Function
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            If item.Name <> "" AndAlso IndexOf(item.Name) >= 0 Then Throw New ArgumentException("A chart element with the name '" & item.Name & "' already exists in the '" & GetType(T).Name & "Collection'.")
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class Grid
        Inherits ChartElement
        Public Property Enabled As Boolean = True
        Public Property LineColor As Color = Color.Black
        Public Property LineWidth As Integer = 1
    End Class

    Public Class LabelStyle
        Inherits ChartElement
        Public Property Enabled As Boolean = True
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public Property ForeColor As Color = Color.Black
        Public Property Format As String = ""
        Public Property Angle As Integer
    End Class

    Public Class Axis
        Inherits ChartNamedElement
        Public Property Enabled As AxisEnabled = AxisEnabled.Auto
        Public Property IsLabelAutoFit As Boolean = True
        Public Property IntervalAutoMode As IntervalAutoMode = IntervalAutoMode.FixedCount
        ''' <summary>
        ''' Title, TitleFont, IsLabelAutoFit, IntervalAutoMode and the label style's Angle and
        ''' Enabled are only stored: Chart.vb never reads them, so no axis title is drawn and labels
        ''' are neither rotated nor hidden, as they would be in the real chart.
        ''' </summary>
        Public Property Title As String = ""
        Public Property TitleFont As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public Property LineColor As Color = Color.Black
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Sub New()
            Me.New("")
        End Sub
        Public Sub New(name As String)
            Me.Name = name
            AxisX = New Axis With {.Name = "X axis", .Contenitore = Me}
            AxisY = New Axis With {.Name = "Y (Value) axis", .Contenitore = Me}
        End Sub
        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis
        Public Property BackColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Black
        Public Property BorderWidth As Integer = 1
        ''' <summary>
        ''' Visible and the border settings are never read when drawing, so a hidden area still
        ''' appears, unlike the real chart, where setting Visible to False hides the area.
        ''' </summary>
        Public Property Visible As Boolean = True
    End Class

    Public Class DataPoint
        Inherits ChartElement
        Public Sub New()
            YValues = New Double() {0}
        End Sub
        Public Sub New(xValue As Double, yValue As Double)
            Me.XValue = xValue
            YValues = New Double() {yValue}
        End Sub
        Public Property XValue As Double
        Public Property YValues As Double()
        Public Property AxisLabel As String = ""
        Public Property Color As Color = Color.Empty
        Public Property Label As String = ""
        Public Property IsEmpty As Boolean
    End Class

    Public Class DataPointCollection
        Inherits ChartElementCollection(Of DataPoint)
        Friend Sub New(serie As Series)
            MyBase.New(serie)
        End Sub

        ''' <summary>Adds a point: a text X value becomes the point's axis label, numbers and dates its X value.</summary>
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim serie = CType(Proprietario, Series)
            Dim p As New DataPoint
            If TypeOf xValue Is String Then
                p.AxisLabel = CStr(xValue)
                p.XValue = 0
            ElseIf TypeOf xValue Is Date Then
                p.XValue = CDate(xValue).ToOADate()
            Else
                p.XValue = Valore(xValue)
            End If
            p.YValues = ValoriY(serie, yValue)
            Add(p)
            Return Count - 1
        End Function

        Private Shared Function ValoriY(serie As Series, valori As Object()) As Double()
            Dim n = Math.Max(If(serie Is Nothing, 1, serie.YValuesPerPoint), If(valori Is Nothing, 0, valori.Length))
            Dim y(Math.Max(n, 1) - 1) As Double
            If valori IsNot Nothing Then
                For i = 0 To valori.Length - 1
                    y(i) = Valore(valori(i))
                Next
            End If
            Return y
        End Function

        ''' <summary>As the chart control converts a value: numbers as they are, text invariant first, then in the local culture.</summary>
        Friend Shared Function Valore(v As Object) As Double
            If v Is Nothing OrElse IsDBNull(v) Then Return 0
            If TypeOf v Is Date Then Return CDate(v).ToOADate()
            If TypeOf v Is String Then
                Dim d As Double
                If Double.TryParse(CStr(v), NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Return d
                If Double.TryParse(CStr(v), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return d
                Throw New ArgumentException("Input string was not in a correct format: " & CStr(v))
            End If
            Return Convert.ToDouble(v, CultureInfo.InvariantCulture)
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public Sub New()
            Me.New("")
        End Sub
        Public Sub New(name As String)
            Me.Name = name
            Points = New DataPointCollection(Me)
        End Sub
        Public ReadOnly Property Points As DataPointCollection
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property LegendText As String = ""
        Public Property IsVisibleInLegend As Boolean = True
        Public Property Enabled As Boolean = True
        Public Property Color As Color = Color.Empty
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public Property LabelForeColor As Color = Color.Black
        Public Property Label As String = ""
        Public Property LabelAngle As Integer
        Public Property YValuesPerPoint As Integer = 1
        Public Property BorderWidth As Integer = 1
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)
        Friend Sub New(grafico As ChartElement)
            MyBase.New(grafico)
        End Sub
        Public Overloads Function Add(name As String) As Series
            Dim s As New Series(name)
            Add(s)
            Return s
        End Function
    End Class

    Public Class ChartAreaCollection
        Inherits ChartNamedElementCollection(Of ChartArea)
        Friend Sub New(grafico As ChartElement)
            MyBase.New(grafico)
        End Sub
        Public Overloads Function Add(name As String) As ChartArea
            Dim a As New ChartArea(name)
            Add(a)
            Return a
        End Function
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Sub New()
        End Sub
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public Property Enabled As Boolean = True
        ''' <summary>
        ''' Docking is stored but Chart.vb always puts the legend on the right.
        ''' </summary>
        Public Property Docking As Docking = Docking.Right
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public Property ForeColor As Color = Color.Black
    End Class

    Public Class LegendCollection
        Inherits ChartNamedElementCollection(Of Legend)
        Friend Sub New(grafico As ChartElement)
            MyBase.New(grafico)
        End Sub
        Public Overloads Function Add(name As String) As Legend
            Dim l As New Legend(name)
            Add(l)
            Return l
        End Function
    End Class

    ''' <summary>Position in percent of the chart (X, Y, Width, Height); Auto lets the chart place the element.</summary>
    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Private m_Testo As String = ""
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            m_Testo = text
        End Sub
        Public Property Text As String
            Get
                Return m_Testo
            End Get
            Set(value As String)
                m_Testo = value
                Cambiato()
            End Set
        End Property
        Public Property Visible As Boolean = True
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8.0!)
        Public Property ForeColor As Color = Color.Black
        Public Property Docking As Docking = Docking.Top
        Public Property TextOrientation As TextOrientation = TextOrientation.Auto
        Public ReadOnly Property Position As New ElementPosition
    End Class

    Public Class TitleCollection
        Inherits ChartNamedElementCollection(Of Title)
        Friend Sub New(grafico As ChartElement)
            MyBase.New(grafico)
        End Sub
        Public Overloads Function Add(name As String) As Title
            Dim t As New Title With {.Name = name}
            Add(t)
            Return t
        End Function
    End Class

    Public Class BorderSkin
        Inherits ChartElement
        Public Property BackColor As Color = Color.Gray
        Public Property BorderColor As Color = Color.Black
    End Class

End Namespace
