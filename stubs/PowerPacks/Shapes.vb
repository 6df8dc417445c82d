' Stand-in for the Visual Basic Power Packs shapes (Microsoft.VisualBasic.PowerPacks): plain
' controls that draw their shape in its border colour and fill colour, so a lamp shows its state.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Microsoft.VisualBasic.PowerPacks
    ''' <summary>Holds the shapes of a form or panel; its shapes are added as its own controls.</summary>
    Public Class ShapeContainer
        Inherits Panel

        Public ReadOnly Property Shapes As Control.ControlCollection
            Get
                Return Controls
            End Get
        End Property
    End Class

    Public Enum FillStyle
        Transparent = 0
        Solid = 1
    End Enum

    Public Class OvalShape
        Inherits Control

        Private fill As Color = Color.Transparent
        Public Property FillStyle As FillStyle = FillStyle.Transparent
        Public Property BorderColor As Color = Color.Black

        Public Property FillColor As Color
            Get
                Return fill
            End Get
            Set(ByVal value As Color)
                fill = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim box As New Rectangle(0, 0, Width - 1, Height - 1)
            If FillStyle = FillStyle.Solid Then
                Using brush As New SolidBrush(fill)
                    e.Graphics.FillEllipse(brush, box)
                End Using
            End If
            Using pen As New Pen(BorderColor)
                e.Graphics.DrawEllipse(pen, box)
            End Using
        End Sub
    End Class

    ''' <summary>A line from (X1, Y1) to (X2, Y2) in its container; the control covers that span.</summary>
    Public Class LineShape
        Inherits Control

        Private ends As Integer() = {0, 0, 0, 0}
        Public Property BorderColor As Color = Color.Black

        Public Property X1 As Integer
            Get
                Return ends(0)
            End Get
            Set(ByVal value As Integer)
                ends(0) = value : Place()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return ends(1)
            End Get
            Set(ByVal value As Integer)
                ends(1) = value : Place()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return ends(2)
            End Get
            Set(ByVal value As Integer)
                ends(2) = value : Place()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return ends(3)
            End Get
            Set(ByVal value As Integer)
                ends(3) = value : Place()
            End Set
        End Property

        Private Sub Place()
            SetBounds(Math.Min(X1, X2), Math.Min(Y1, Y2), Math.Abs(X2 - X1) + 1, Math.Abs(Y2 - Y1) + 1)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Using pen As New Pen(BorderColor)
                e.Graphics.DrawLine(pen, X1 - Left, Y1 - Top, X2 - Left, Y2 - Top)
            End Using
        End Sub
    End Class
End Namespace
