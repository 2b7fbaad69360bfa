' Toggles a ButtonEx caption between opposite compass letters on each click.
Imports System.Windows.Forms

Namespace Controls
Public Class ButtonNSEW
    Inherits Controls.ButtonEx

    Private Sub ButtonNSEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ' Other captions stay unchanged; setting Text repaints via ButtonEx.OnTextChanged.
        If Me.Text = "N" Then
            Me.Text = "S"
        ElseIf Me.Text = "S" Then
            Me.Text = "N"
        ElseIf Me.Text = "E" Then
            Me.Text = "W"
        ElseIf Me.Text = "W" Then
            Me.Text = "E"
        End If
    End Sub
End Class
End Namespace
