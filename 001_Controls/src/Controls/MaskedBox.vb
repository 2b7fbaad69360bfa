Namespace Controls
''' <summary>
''' A text box with a fixed pattern: each "#" of Mask is one digit place, shown as "_" while
''' empty, and every other character of Mask stands as it is. Typing fills the digit places and
''' skips the others; Backspace empties the digit place before the caret.
''' </summary>
Public Class MaskedBox
    Inherits TextBox

    Private m_mask As String = ""

    Public Property Mask() As String
        Get
            Return m_mask
        End Get
        Set(ByVal Value As String)
            m_mask = Value
            Me.Text = m_mask.Replace("#", "_")
        End Set
    End Property

    ''' <summary>
    ''' Fills the digit places in order with the digits of the value, so "52° 10.123'" fills
    ''' "##° ##.###'" as "52° 10.123'". Places beyond the value's digits stay empty.
    ''' </summary>
    Public Sub SetText(ByVal value As String)
        Dim chars() As Char = m_mask.Replace("#", "_").ToCharArray()
        Dim place As Integer = NextPlace(0)
        For Each c As Char In value
            If place < 0 Then Exit For
            If Char.IsDigit(c) Then
                chars(place) = c
                place = NextPlace(place + 1)
            End If
        Next
        Me.Text = New String(chars)
    End Sub

    ''' <summary>
    ''' The first digit place at or after position, or -1 when there is none.
    ''' </summary>
    Private Function NextPlace(ByVal position As Integer) As Integer
        Return m_mask.IndexOf("#"c, Math.Min(position, m_mask.Length))
    End Function

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        e.Handled = True
        If m_mask = "" Then
            e.Handled = False
        ElseIf Char.IsDigit(e.KeyChar) Then
            Dim place As Integer = NextPlace(Me.SelectionStart)
            If place >= 0 Then
                Me.Text = Me.Text.Substring(0, place) & e.KeyChar & Me.Text.Substring(place + 1)
                Me.SelectionStart = place + 1
            End If
        ElseIf e.KeyChar = ChrW(Keys.Back) Then
            Dim place As Integer = -1
            If Me.SelectionStart > 0 Then place = m_mask.LastIndexOf("#"c, Math.Min(Me.SelectionStart, m_mask.Length) - 1)
            If place >= 0 Then
                Me.Text = Me.Text.Substring(0, place) & "_" & Me.Text.Substring(place + 1)
                Me.SelectionStart = place
            End If
        End If
        MyBase.OnKeyPress(e)
    End Sub

End Class
End Namespace
