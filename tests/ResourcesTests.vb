Imports PPC_GC_Tools

''' <summary>
''' Every screen opens from its resources with its controls laid out and labelled.
''' </summary>
Public Class ResourcesTests

    ''' <summary>
    ''' Siblings must not overlap, and buttons, choices and labels must say what they are.
    ''' </summary>
    Private Sub CheckLayout(ByVal parent As Control)
        ' Each undocked child is checked against every one placed before it, so every pair of
        ' siblings is compared once.
        Dim placed As New List(Of Control)
        For Each child As Control In parent.Controls
            ' Docked children and tab pages are left out of the overlap check.
            If child.Dock = DockStyle.None AndAlso Not TypeOf child Is TabPage Then
                For Each other As Control In placed
                    Assert.False(child.Bounds.IntersectsWith(other.Bounds), parent.Name & ": " & child.Name & " overlaps " & other.Name)
                Next
                placed.Add(child)
            End If
            ' Children whose name ends in "Original" are exempt from the caption check.
            If (TypeOf child Is Controls.ButtonEx OrElse TypeOf child Is ButtonBase OrElse TypeOf child Is Label OrElse TypeOf child Is TabPage) _
                AndAlso Not child.Name.EndsWith("Original") Then
                Assert.False(child.Text = "", parent.Name & ": " & child.Name & " has no caption")
            End If
            ' The check recurses through the whole control tree but stops at user controls, whose
            ' inner controls are not checked.
            If Not TypeOf child Is UserControl Then CheckLayout(child)
        Next
    End Sub

    <Fact>
    Public Sub EveryFormOpensLaidOutAndLabelled()
        Dim forms() As Form = {New TreeList, New frmBigInputBox, New frmCorrectedCoordinates, New frmFieldNotes, New frmGetDate,
                               New frmSearchPlace, New frmSetCenter, New frmUserNotes, New frmMain}
        For Each f As Form In forms
            Assert.False(f.Text = "", f.Name & " has no title")
            ' Every form's client area must fit within 240 pixels of width.
            Assert.True(f.ClientSize.Width <= 240, f.Name & " is wider than the screen")
            CheckLayout(f)
            ' Each form is disposed after its check so that the next form does not open while the
            ' earlier one is still alive.
            f.Dispose()
        Next

        ' Fresh instances are used here to check particular contents: six log types, with the
        ' first two in a fixed order.
        Dim fn As New frmFieldNotes
        Assert.Equal(6, fn.cboLogType.Items.Count)
        Assert.Equal("Found it", fn.cboLogType.Items(0))
        Assert.Equal("Didn't find it", fn.cboLogType.Items(1))
        Assert.Equal("Statistics", fn.miStatistics.Text)
        Assert.True(fn.tbLog.Multiline)
        Dim sc As New frmSetCenter
        Assert.Equal("N", sc.GetNS)
        Assert.Equal("E", sc.GetEW)
        ' The set-centre latitude box opens showing the same empty degree-and-minute mask that the
        ' masked box tests start from.
        Assert.Equal("__° __.___'", sc.tbMinDecNS.Text)
    End Sub

    <Fact>
    Public Sub TheProgramsStringsResolve()
        For Each name As String In {"strAreYouSure", "strAverageTimeBetweenFounds", "strChange", "strCountry", "strDNFs", "strDelete",
                                    "strEnterNextNumber", "strError", "strFieldNotesStatistics", "strFirstFound", "strFounds",
                                    "strInvalidInput", "strLastFound", "strLatitude", "strLogType", "strLongitude", "strMinutes",
                                    "strNoOfLogs", "strNotWorkingWithCombobox", "strPlace", "strPostalCode", "strSave2", "strState"}
            ' GetString returns Nothing for an unknown name, so a missing key fails here as well
            ' as an empty string.
            Assert.False(String.IsNullOrEmpty(PPC_GC_Tools.My.Resources.Strings.ResourceManager.GetString(name)), name)
        Next
        ' The prompt must end in a colon.
        Assert.EndsWith(":", PPC_GC_Tools.My.Resources.Strings.strEnterNextNumber)
    End Sub

End Class
