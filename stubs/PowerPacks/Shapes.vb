' Stands in for Microsoft.VisualBasic.PowerPacks (ShapeContainer, Shape, RectangleShape, LineShape):
' only the members the screens' designers set. The container is a control that paints its shapes.
Public Class ShapeContainer
    Inherits Control

    Public ReadOnly Property Shapes As New List(Of Shape)

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        For Each lShape As Shape In Shapes
            Using lPen As New Pen(lShape.BorderColor, lShape.BorderWidth)
                lPen.DashStyle = lShape.BorderStyle
                lShape.Draw(e.Graphics, lPen)
            End Using
        Next
    End Sub
End Class

Public MustInherit Class Shape
    Public Property Name As String
    Public Property BorderColor As Color = SystemColors.WindowText
    Public Property BorderStyle As DashStyle = DashStyle.Solid
    Public Property BorderWidth As Integer = 1

    Friend MustOverride Sub Draw(ByVal g As Graphics, ByVal lPen As Pen)
End Class

Public Class RectangleShape
    Inherits Shape
    Public Property Location As Point
    Public Property Size As Size

    Friend Overrides Sub Draw(ByVal g As Graphics, ByVal lPen As Pen)
        g.DrawRectangle(lPen, New Rectangle(Location, Size))
    End Sub
End Class

Public Class LineShape
    Inherits Shape
    Public Property X1 As Integer
    Public Property Y1 As Integer
    Public Property X2 As Integer
    Public Property Y2 As Integer

    Friend Overrides Sub Draw(ByVal g As Graphics, ByVal lPen As Pen)
        g.DrawLine(lPen, X1, Y1, X2, Y2)
    End Sub
End Class
