Imports System.Drawing.Drawing2D

Namespace Controls
''' <summary>
''' Paints a rectangle with a linear blend from one colour to another.
''' </summary>
Public Class GradientFill

    Public Enum FillDirection
        LeftToRight
        TopToBottom
    End Enum

    Public Shared Sub Fill(ByVal g As Graphics, ByVal rc As Rectangle, ByVal startColor As Color, ByVal endColor As Color, ByVal direction As FillDirection)
        ' A brush cannot span an empty rectangle, and there is nothing to paint.
        If rc.Width <= 0 OrElse rc.Height <= 0 Then Return

        Dim mode As LinearGradientMode = LinearGradientMode.Vertical
        If direction = FillDirection.LeftToRight Then mode = LinearGradientMode.Horizontal

        Using brush As New LinearGradientBrush(rc, startColor, endColor, mode)
            g.FillRectangle(brush, rc)
        End Using
    End Sub

End Class
End Namespace
