' Stand-in for the Visual Basic Power Packs shapes (Microsoft.VisualBasic.PowerPacks), which are not
' to be had here. Only the shapes and members the form designers set. The container itself stays out
' of sight and paints its shapes from its parent's Paint event, so whatever the forms draw on the
' same parent through CreateGraphics is not hidden by it.
Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderColor As Color = SystemColors.WindowText

        Friend MustOverride Sub Draw(ByVal g As Graphics, ByVal pen As Pen)
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal pen As Pen)
            g.DrawLine(pen, X1, Y1, X2, Y2)
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape
        Public Property Location As Point
        Public Property Size As Size

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal pen As Pen)
            g.DrawRectangle(pen, New Rectangle(Location, Size))
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control
        Private ReadOnly shapeList As New List(Of Shape)
        Private painted As Control

        Public Sub New()
            Visible = False
        End Sub

        Public ReadOnly Property Shapes As List(Of Shape)
            Get
                Return shapeList
            End Get
        End Property

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            If painted IsNot Nothing Then RemoveHandler painted.Paint, AddressOf PaintShapes
            painted = Parent
            If painted IsNot Nothing Then AddHandler painted.Paint, AddressOf PaintShapes
        End Sub

        Private Sub PaintShapes(ByVal sender As Object, ByVal e As PaintEventArgs)
            For Each s As Shape In shapeList
                Using pen As New Pen(s.BorderColor)
                    s.Draw(e.Graphics, pen)
                End Using
            Next
        End Sub
    End Class

End Namespace
