' Stand-in for Microsoft.VisualBasic.PowerPacks (served by no registry): a container control that paints
' rounded rectangles, with only the members that AutoUpdate's designer calls.

Public Enum BackStyle
    Transparent
    Opaque
End Enum

''' <summary>
''' Only Transparent and Solid exist here, while the PowerPacks FillStyle also offers hatch
''' patterns.
''' </summary>
Public Enum FillStyle
    Transparent
    Solid
End Enum

Public MustInherit Class Shape
    Public Property Name As String
    Public Property Enabled As Boolean = True

    Friend MustOverride Sub Paint(g As Graphics)
End Class

Public Class RectangleShape
    Inherits Shape

    Public Property Location As Point
    Public Property Size As Size
    Public Property CornerRadius As Integer
    Public Property BackColor As Color
    Public Property BackStyle As BackStyle
    Public Property BorderColor As Color = Color.Black
    Public Property FillColor As Color
    ''' <summary>
    ''' FillGradientColor is stored but never painted in this stub; in PowerPacks it is blended into
    ''' the fill when a FillGradientStyle other than None is set, and this stub has no such
    ''' property.
    ''' </summary>
    Public Property FillGradientColor As Color
    Public Property FillStyle As FillStyle

    Friend Overrides Sub Paint(g As Graphics)
        Using path As New GraphicsPath()
            Dim r As New Rectangle(Location, Size)
            Dim d As Integer = Math.Min(CornerRadius * 2, Math.Min(r.Width, r.Height))
            If d > 0 Then
                path.AddArc(r.X, r.Y, d, d, 180, 90)
                path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                path.CloseFigure()
            Else
                path.AddRectangle(r)
            End If
            If BackStyle = BackStyle.Opaque Then
                Using b As New SolidBrush(BackColor)
                    g.FillPath(b, path)
                End Using
            End If
            If FillStyle = FillStyle.Solid Then
                Using b As New SolidBrush(FillColor)
                    g.FillPath(b, path)
                End Using
            End If
            Using p As New Pen(BorderColor)
                g.DrawPath(p, path)
            End Using
        End Using
    End Sub
End Class

Public Class ShapeContainer
    Inherits UserControl

    Public ReadOnly Property Shapes As New List(Of Shape)

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        For Each s As Shape In Shapes
            s.Paint(e.Graphics)
        Next
    End Sub
End Class
