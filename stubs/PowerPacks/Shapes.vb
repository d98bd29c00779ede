' Stand-in for the shapes of the Visual Basic Power Packs (Microsoft.VisualBasic.PowerPacks: ShapeContainer,
' Shape, LineShape, RectangleShape), which are neither on NuGet nor in Mono. BelneNix's designers use them
' for separator lines and picture frames (F_Configurazioni, F_SituazioneCompletaPagamentiDocumenti). The
' container is a transparent control that draws its shapes: lines from (X1,Y1) to (X2,Y2), rectangles
' filled when opaque, both with their border colour, width and dash style.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent
        Opaque
    End Enum

    ''' <summary>
    ''' Unlike the library's Shape, this one raises no click or mouse events and has no Enabled or
    ''' Cursor property; its container only draws it.
    ''' </summary>
    Public MustInherit Class Shape
        Private m_BorderColor As Color = SystemColors.WindowText
        Private m_BorderStyle As DashStyle = DashStyle.Solid
        Private m_BorderWidth As Integer = 1
        Private m_Visible As Boolean = True

        Public Property Name As String = ""
        Public Property SelectionColor As Color = SystemColors.Highlight
        Public Property Parent As ShapeContainer

        Public Property BorderColor As Color
            Get
                Return m_BorderColor
            End Get
            Set(value As Color)
                m_BorderColor = value
                Cambiato()
            End Set
        End Property

        Public Property BorderStyle As DashStyle
            Get
                Return m_BorderStyle
            End Get
            Set(value As DashStyle)
                m_BorderStyle = value
                Cambiato()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return m_BorderWidth
            End Get
            Set(value As Integer)
                m_BorderWidth = value
                Cambiato()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(value As Boolean)
                m_Visible = value
                Cambiato()
            End Set
        End Property

        Protected Sub Cambiato()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        Protected Function PennaBordo() As Pen
            ' A custom dash style without a pattern is drawn as a solid line.
            Return New Pen(BorderColor, BorderWidth) With {.DashStyle = If(BorderStyle = DashStyle.Custom, DashStyle.Solid, BorderStyle)}
        End Function

        Friend MustOverride Sub Disegna(g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape
        Private m_X1, m_Y1, m_X2, m_Y2 As Integer

        Public Property X1 As Integer
            Get
                Return m_X1
            End Get
            Set(value As Integer)
                m_X1 = value
                Cambiato()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return m_Y1
            End Get
            Set(value As Integer)
                m_Y1 = value
                Cambiato()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return m_X2
            End Get
            Set(value As Integer)
                m_X2 = value
                Cambiato()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return m_Y2
            End Get
            Set(value As Integer)
                m_Y2 = value
                Cambiato()
            End Set
        End Property

        Friend Overrides Sub Disegna(g As Graphics)
            Using p = PennaBordo()
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' The library's SimpleShape also offers FillColor, FillStyle, gradient fills and a background
    ''' image; here only BackColor fills the shape, and only when BackStyle is Opaque.
    ''' </summary>
    Public MustInherit Class SimpleShape
        Inherits Shape
        Private m_Location As Point
        Private m_Size As New Size(75, 23)
        Private m_BackColor As Color = SystemColors.Control
        Private m_BackStyle As BackStyle = BackStyle.Transparent

        Public Property Location As Point
            Get
                Return m_Location
            End Get
            Set(value As Point)
                m_Location = value
                Cambiato()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return m_Size
            End Get
            Set(value As Size)
                m_Size = value
                Cambiato()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return m_BackColor
            End Get
            Set(value As Color)
                m_BackColor = value
                Cambiato()
            End Set
        End Property

        Public Property BackStyle As BackStyle
            Get
                Return m_BackStyle
            End Get
            Set(value As BackStyle)
                m_BackStyle = value
                Cambiato()
            End Set
        End Property
    End Class

    Public Class RectangleShape
        Inherits SimpleShape

        ''' <summary>
        ''' The library's RectangleShape can round its corners through CornerRadius; this one always
        ''' draws square corners.
        ''' </summary>
        Friend Overrides Sub Disegna(g As Graphics)
            Dim r As New Rectangle(Location, Size)
            If BackStyle = BackStyle.Opaque Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            Using p = PennaBordo()
                g.DrawRectangle(p, r)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits Collection(Of Shape)
        Private ReadOnly m_Contenitore As ShapeContainer

        Friend Sub New(contenitore As ShapeContainer)
            m_Contenitore = contenitore
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s In shapes
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Shape)
            MyBase.InsertItem(index, item)
            item.Parent = m_Contenitore
            m_Contenitore.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Parent = Nothing
            MyBase.RemoveItem(index)
            m_Contenitore.Invalidate()
        End Sub
    End Class

    ''' <summary>Transparent control that holds the shapes of a form or group and draws them.</summary>
    Public Class ShapeContainer
        Inherits UserControl

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.Transparent
            Shapes = New ShapeCollection(Me)
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s In Shapes
                If s.Visible Then s.Disegna(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
