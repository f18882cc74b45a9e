' Stand-in for the Visual Basic Power Packs shapes, which no registry here serves. It holds only
' what ImgConv.Designer.vb uses: a ShapeContainer control that draws its LineShapes,
' scaled with the form.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property Enabled As Boolean = True
        Public Property BorderStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid

        Public MustOverride Sub Draw(ByVal g As Graphics)
        Public MustOverride Sub Scale(ByVal factor As SizeF)
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer

        Public Overrides Sub Draw(ByVal g As Graphics)
            Using line_pen As New Pen(Color.Black)
                line_pen.DashStyle = BorderStyle
                g.DrawLine(line_pen, X1, Y1, X2, Y2)
            End Using
        End Sub

        Public Overrides Sub Scale(ByVal factor As SizeF)
            X1 = CInt(X1 * factor.Width)
            X2 = CInt(X2 * factor.Width)
            Y1 = CInt(Y1 * factor.Height)
            Y2 = CInt(Y2 * factor.Height)
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As New List(Of Shape)

        ' The form scales its controls to the font; the lines follow, as the controls around them do.
        Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each item As Shape In Shapes
                item.Scale(factor)
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each item As Shape In Shapes
                item.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
