' Stand-in for Microsoft.VisualBasic.PowerPacks, which can't be had here: a container that draws
' the line and rectangle shapes set in the designer parts, with only the members they set.
Namespace Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New ShapeCollection(Me)

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub

    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)

        Private ReadOnly owner As ShapeContainer

        Public Sub New(ByVal owner As ShapeContainer)
            Me.owner = owner
        End Sub

        ''' <summary>
        ''' Only this overload repaints the container. Shapes added through the inherited List
        ''' members, such as Add, show only at the next paint. In PowerPacks, adding a shape to the
        ''' collection shows it.
        ''' </summary>
        Public Overloads Sub AddRange(ByVal shapes As Shape())
            MyBase.AddRange(shapes)
            owner.Invalidate()
        End Sub

    End Class

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderColor As Color = SystemColors.WindowText

        Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape

        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Using p As New Pen(BorderColor)
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    ''' <summary>Fill and back style stay transparent, as by default, so only the border is
    ''' drawn.</summary>
    Public Class RectangleShape
        Inherits Shape

        Public Property BackColor As Color
        Public Property FillColor As Color
        Public Property CornerRadius As Integer
        Public Property Location As Point
        Public Property Size As Size

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim r As New Rectangle(Location, New Size(Size.Width - 1, Size.Height - 1))
            Dim d As Integer = Math.Min(2 * CornerRadius, Math.Min(r.Width, r.Height))
            Using p As New Pen(BorderColor), path As New Drawing2D.GraphicsPath()
                If d > 0 Then
                    path.AddArc(r.X, r.Y, d, d, 180, 90)
                    path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                    path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                    path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                    path.CloseFigure()
                Else
                    path.AddRectangle(r)
                End If
                g.DrawPath(p, path)
            End Using
        End Sub
    End Class

End Namespace
