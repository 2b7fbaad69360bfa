''' <summary>
''' Exercises the masked box in two ways: a small subclass feeds characters through OnKeyPress as
''' typed keys, and SetText fills it from a value, with the expected text checked after each step.
''' </summary>
Public Class MaskedBoxTests

    ''' <summary>
    ''' Hands key presses to the box as the keyboard would.
    ''' </summary>
    Private Class TypingBox
        Inherits Controls.MaskedBox
        Public Sub Type(ByVal keys As String)
            For Each c As Char In keys
                OnKeyPress(New KeyPressEventArgs(c))
            Next
        End Sub
    End Class

    <Fact>
    Public Sub TypingFillsDigitPlacesSkipsLiteralsAndBackspaceEmptiesTheLast()
        Dim box As New TypingBox
        box.Mask = "##° ##.###'"
        Assert.Equal("__° __.___'", box.Text)

        ' Only digits fill places and literals are skipped, so 5 and 2 fill the degrees, "x" is
        ' dropped, and 1, 0, 1 land after the "° " and "." literals.
        box.Type("5x2101")
        Assert.Equal("52° 10.1__'", box.Text)

        box.Type(ChrW(8))
        Assert.Equal("52° 10.___'", box.Text)

        ' Only three places are left, so 2, 3, 4 fill them and 5, 6 are ignored.
        box.Type("23456")
        Assert.Equal("52° 10.234'", box.Text)
    End Sub

    <Fact>
    Public Sub SetTextFillsThePlacesFromAValue()
        Dim box As New Controls.MaskedBox
        box.Mask = "###° ##.###'"
        box.SetText("013° 24.5")
        Assert.Equal("013° 24.5__'", box.Text)
    End Sub

End Class
