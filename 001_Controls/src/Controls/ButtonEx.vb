Namespace Controls
''' <summary>
''' Draws itself through an off-screen bitmap: a black one-pixel border, two grey gradient halves
''' and centred text.
''' </summary>
Public Class ButtonEx
    Inherits Control

    Private off_screen As Bitmap

    Private back_brush As SolidBrush
    Private selected_brush As SolidBrush
    Private text_brush As SolidBrush

    Private border_brush As SolidBrush
    Private border_pen As Pen

    Private pushed As Boolean
    Private shadow As Boolean

    Public Sub New()

        Me.BackColor = Color.FromArgb(2, 32, 154)
        Me.ForeColor = Color.White

        ' create our brushes   
        back_brush = New SolidBrush(Color.FromArgb(48, 88, 198))
        selected_brush = New SolidBrush(Color.FromArgb(15, 51, 190))
        border_pen = New Pen(Color.White)
        border_brush = New SolidBrush(Color.Black)
        text_brush = New SolidBrush(Color.Black)

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        ' The bitmap is made on first paint and remade only when the client size changes, so it
        ' always matches the area drawn.
        If (off_screen Is Nothing) Then

            off_screen = New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height)

        ElseIf (off_screen.Width <> Me.ClientSize.Width) OrElse (off_screen.Height <> Me.ClientSize.Height) Then

            ' The old bitmap is released before it is replaced.
            off_screen.Dispose()

            off_screen = New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height)
        End If

        Using g As Graphics = Graphics.FromImage(off_screen)

            g.DrawRectangle(border_pen, 0, 0, Me.ClientSize.Width, Me.ClientSize.Height)

            '' draw the outside border
            Dim rect As Rectangle = New Rectangle(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
            g.FillRectangle(border_brush, rect)
            ' Shrinking by one pixel per side leaves the black fill showing as the border.
            rect.Inflate(-1, -1)

            ' split the upper/lower section
            Dim half As Integer = CInt(rect.Height / 2)
            ' With a client height of 30, the inner height is 28 and half is 14.
            rect.Height = half


            '' draw the shiny upper-half
            GradientFill.Fill(g, rect, Color.FromArgb(203, 201, 204), Color.FromArgb(139, 137, 140), GradientFill.FillDirection.TopToBottom)

            ' draw the bottom gradient fill
            Dim rect2 As Rectangle = New Rectangle(0, half, Me.ClientRectangle.Width, Me.ClientRectangle.Height - half)
            ' For height 30 this covers rows 15 to 28, directly below the upper half's rows 1 to
            ' 14.
            rect2.Inflate(-1, -1)

            ' The colours are reversed, so both halves meet at the darker shade.
            GradientFill.Fill(g, rect2, Color.FromArgb(139, 137, 140), Color.FromArgb(203, 201, 204), GradientFill.FillDirection.TopToBottom)

            ' do any text
            If Not String.IsNullOrEmpty(Me.Text) Then

                Dim sizef As SizeF = g.MeasureString(Me.Text, Me.Font)
                g.DrawString(Me.Text, Me.Font, text_brush, (Me.ClientSize.Width - sizef.Width) / 2, (Me.ClientSize.Height - sizef.Height) / 2)

            End If

        End Using

        ' draw off screen buffer onto screen
        e.Graphics.DrawImage(off_screen, 0, 0)

    End Sub

    ''' <summary>
    ''' Not erasing avoids flicker, since the bitmap covers the whole client area.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)

        'do nothing as OnPaint will take care of everything

    End Sub

    ''' <summary>
    ''' The position is restored only when each MouseDown is followed by a MouseUp.
    ''' </summary>
    Protected Sub ButtonEx_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown

        '' " OK, pushed in so move controls up/left by 2 pixels
        Me.Top += 2
        Me.Left += 2

        ' redraw window
        Me.Invalidate()

    End Sub


    Protected Sub ButtonEx_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
        '' " OK, not so pushed in any more, so move controls back down/right by
        '' " 2 pixels = move controls down by 2 more
        Me.Top -= 2
        Me.Left -= 2

        ' redraw
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Text is drawn only in OnPaint, so a change needs a repaint.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)

        MyBase.OnTextChanged(e)
        Me.Invalidate()
    End Sub

End Class
End Namespace
