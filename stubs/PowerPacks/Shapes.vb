' Stand-in for the Visual Basic PowerPacks library, which can't be had here: only the
' members that the program's designers call. The container paints each rectangle's border.

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String
        Friend MustOverride Sub Draw(ByVal g As Graphics)
        Friend MustOverride Sub Scale(ByVal factor As SizeF)
    End Class

    Public Class RectangleShape
        Inherits Shape
        Public Property BorderColor As Color = Color.Black
        Public Property Location As Point
        Public Property Size As Size

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Using p As New Pen(BorderColor)
                g.DrawRectangle(p, New Rectangle(Location, Size))
            End Using
        End Sub

        Friend Overrides Sub Scale(ByVal factor As SizeF)
            Location = New Point(CInt(Location.X * factor.Width), CInt(Location.Y * factor.Height))
            Size = New Size(CInt(Size.Width * factor.Width), CInt(Size.Height * factor.Height))
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As New List(Of Shape)

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub

        ' The shapes follow the form's automatic scaling, as the container itself does.
        Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each s As Shape In Shapes
                s.Scale(factor)
            Next
        End Sub
    End Class

End Namespace
