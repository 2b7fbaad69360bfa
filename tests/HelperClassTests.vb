Imports PPC_GC_Tools

''' <summary>
''' The program's helper classes and the text helpers of its dialogs.
''' </summary>
Public Class HelperClassTests

    <Fact>
    Public Sub HTMLViewerHistoryGoesBackAndForward()
        ' Site reads the entry at the cursor, and Nothing while there is none. Writing Site stores
        ' at the cursor, and BackOrForward adds its value to the cursor, so start.html lands at 0
        ' and cache.html at 1.
        Dim history As New HTMLViewerHistory
        Assert.Null(history.Site)
        history.Site = "start.html"
        history.BackOrForward = 1
        history.Site = "cache.html"
        Assert.True(history.StartOfHistory)
        history.BackOrForward = 1
        ' Cursor 2 lies past the last entry at 1, so EndOfHistory holds; going back 2 to cursor 0
        ' reads start.html and clears it.
        Assert.True(history.EndOfHistory)
        history.BackOrForward = -2
        Assert.Equal("start.html", history.Site)
        Assert.False(history.EndOfHistory)
        history.BackOrForward = 1
        Assert.Equal("cache.html", history.Site)

        ' Without an entry at the cursor, entry 0 stands in.
        history.BackOrForward = -2
        ' The cursor is now -1, and the read at cursor 8 returns home.html, so this write replaced
        ' start.html in entry 0.
        history.Site = "home.html"
        history.BackOrForward = 9
        Assert.Equal("home.html", history.Site)
    End Sub

    <Fact>
    Public Sub MainModulePathHelpers()
        ' verz11 keeps the last segment with its trailing backslash, and a lone backslash comes
        ' back unchanged.
        Assert.Equal("B\", MainModule.verz11("\A\B\"))
        Assert.Equal("\", MainModule.verz11("\"))
        ' verz10 cuts the last segment, and after a trailing backslash also the one before it:
        ' \a\b\c\d\ loses c\d\, while \tmp\xyz\probe loses only \probe.
        Assert.Equal("\a\b", MainModule.verz10("\a\b\c\d\"))
        Assert.Equal("\tmp\xyz", MainModule.verz10("\tmp\xyz\probe"))
        ' datei3 keeps what follows the first dot and datei12 what follows the last backslash;
        ' dropVerz ends the path with one backslash whether or not it had one.
        Assert.Equal("b.c", MainModule.datei3("a.b.c"))
        Assert.Equal("b.txt", MainModule.datei12("\a\b.txt"))
        Assert.Equal("\a\", MainModule.dropVerz("\a"))
        Assert.Equal("\a\", MainModule.dropVerz("\a\"))

        Dim file As String = Path.GetTempFileName()
        ' New Byte(n) holds n + 1 bytes, so the file is 1000, then 1500, then 2,000,000 bytes
        ' long; 1000 stays in bytes, and the larger sizes show as whole K and M.
        IO.File.WriteAllBytes(file, New Byte(999) {})
        Assert.Equal("1000 B", MainModule.fileLen(file))
        IO.File.WriteAllBytes(file, New Byte(1499) {})
        Assert.Equal("1 K", MainModule.fileLen(file))
        IO.File.WriteAllBytes(file, New Byte(1999999) {})
        Assert.Equal("2 M", MainModule.fileLen(file))
    End Sub

    <Fact>
    Public Sub BigInputBoxCopiesAndPastesWithPointsInterchangedOrRemoved()
        Dim box As New frmBigInputBox
        box.Show()
        box.TextBoxText = "1.234,5"
        box.tbBigInputBox.SelectAll()
        ' With all of 1.234,5 selected, the interchanged copy turns the dot into a comma and keeps
        ' the comma, while the removed copy drops both marks.
        box.miCopyWithInterchanged.PerformClick()
        Assert.Equal("1,234,5", Clipboard.GetText())
        box.miCopyWithRemoved.PerformClick()
        Assert.Equal("12345", Clipboard.GetText())

        Clipboard.SetDataObject("3,5")
        box.TextBoxText = "x"
        box.tbBigInputBox.SelectionStart = 1
        ' Pasting goes the other way, comma to dot, and inserts at the caret, here after the x.
        box.miPasteWithInterchanged.PerformClick()
        Assert.Equal("x3.5", box.TextBoxText)
        box.tbBigInputBox.SelectionStart = 0
        box.miPasteWithRemoved.PerformClick()
        Assert.Equal("35x3.5", box.TextBoxText)
        Clipboard.Clear()
        box.miPaste.PerformClick()
        Assert.Equal("35x3.5", box.TextBoxText)
        box.Close()
    End Sub

    <Fact>
    Public Sub UserNotesTakeTheSolverValuesAndDeleteTheShownTab()
        Dim notes As New frmUserNotes
        notes.Show()
        notes.SolverValues = "N 48"
        ' The solver values fill empty notes and are appended on a new line once notes exist.
        Click(notes.btCopyFromSolver)
        Assert.Equal("N 48", notes.UserNotes)
        Click(notes.btCopyFromSolver)
        Assert.Equal("N 48" & vbNewLine & "N 48", notes.UserNotes)

        notes.LogSection = "log"
        ' Delete clears only the shown tab: tab 1 holds the log section and tab 0 the user notes.
        notes.tcUserNotes.SelectedIndex = 1
        Click(notes.btDelete)
        Assert.Equal("", notes.LogSection)
        Assert.Equal("N 48" & vbNewLine & "N 48", notes.UserNotes)
        notes.tcUserNotes.SelectedIndex = 0
        Click(notes.btDelete)
        Assert.Equal("", notes.UserNotes)
        notes.Close()
    End Sub

End Class
