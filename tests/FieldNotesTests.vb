Imports PPC_GC_Tools

''' <summary>
''' The field notes form.
''' </summary>
Public Class FieldNotesTests
    Inherits UserFieldNotesKept

    ''' <summary>
    ''' The grid is bound through a BindingSource whose source is the notes table.
    ''' </summary>
    Private Function Rows(ByVal fn As frmFieldNotes) As DataTable
        Return CType(CType(fn.dgFieldNotes.DataSource, BindingSource).DataSource, DataTable)
    End Function

    ''' <summary>
    ''' Reads back the visits file itself, so the asserts check what was written to disk, not what
    ''' the grid shows.
    ''' </summary>
    Private Function Saved() As DataTable
        Dim csv As New CSVData
        csv.LoadCSV(visits, False)
        Return csv.CSVDataSet.Tables(0)
    End Function

    <Fact>
    Public Sub AddChangeDeleteAreSavedAndCopiedOnClose()
        Dim copyFolder As String = NewFolder()
        ' The FNCopy setting names the folder the file is expected to be copied to on close.
        Setting("FNCopy", copyFolder)
        Dim fn As New frmFieldNotes
        fn.Show()
        Assert.Equal(0, Rows(fn).Rows.Count)

        ' Typed in lower case; the assertion below expects it in upper case.
        fn.tbGCCode.Text = "gc12345"
        fn.cboLogType.SelectedIndex = 0
        ' The comma is expected to be gone when the note comes back into the box.
        fn.tbLog.Text = "Nice, dry"
        Click(fn.btSave)
        fn.tbGCCode.Text = "GC222"
        fn.cboLogType.SelectedIndex = 1
        fn.tbLog.Text = "gone"
        Click(fn.btSave)

        ' Choosing a row puts it back into the boxes.
        fn.dgFieldNotes.CurrentCell = New DataGridCell(0, 0)
        Assert.Equal("GC12345", fn.tbGCCode.Text)
        Assert.Equal("Found it", fn.cboLogType.SelectedItem)
        Assert.Equal("Nice dry", fn.tbLog.Text)

        ' Clicking the grid with a row chosen makes the next Save change that row rather than add
        ' one, as the saved "changed" log shows.
        Click(fn.dgFieldNotes)
        fn.tbLog.Text = "changed"
        Click(fn.btSave)
        ' After a change the next Save adds a note again.
        fn.tbGCCode.Text = "GC333"
        fn.tbLog.Text = "new"
        Click(fn.btSave)
        Assert.Equal(3, Rows(fn).Rows.Count)
        fn.dgFieldNotes.CurrentCell = New DataGridCell(0, 0)
        Assert.Equal("GC222", fn.tbGCCode.Text)
        Assert.Equal("Didn't find it", fn.cboLogType.SelectedItem)
        ' Registered before the click because the question is modal; answering Yes deletes the
        ' chosen note, GC222, leaving two.
        WhenShown("MessageBox", Sub(box) AnswerMessageBox(box, DialogResult.Yes))
        Click(fn.btDelete)
        fn.Close()

        Dim table As DataTable = Saved()
        Assert.Equal(2, table.Rows.Count)
        Assert.Equal("GC12345", table.Rows(0)(0))
        Assert.Equal("Found it", table.Rows(0)(2))
        Assert.Equal("changed", table.Rows(0)(3))
        Assert.Equal("GC333", table.Rows(1)(0))
        ' The copy must match the saved file's text exactly.
        Assert.Equal(IO.File.ReadAllText(visits), IO.File.ReadAllText(Path.Combine(copyFolder, "geocache_visits.txt")))
    End Sub

    <Fact>
    Public Sub StatisticsCountLogsAndTheAverageTimeBetweenFinds()
        ' The finds at 10:00 and 20:00 are 600 minutes apart; the DNF between them counts as a log
        ' but not for the average.
        IO.File.WriteAllText(visits, "GC1,2024-05-01T10:00Z,Found it,a" & vbCrLf & "GC2,2024-05-01T12:00Z,Didn't find it,b" & vbCrLf & "GC3,2024-05-01T20:00Z,Found it,c" & vbCrLf)
        Dim fn As New frmFieldNotes
        fn.Show()
        Dim shown As String = ""
        ' Set up before the click, since the statistics box blocks until it is answered; shown
        ' keeps what AnswerMessageBox returns.
        WhenShown("MessageBox", Sub(box) shown = AnswerMessageBox(box, DialogResult.OK))
        fn.miStatistics.PerformClick()
        fn.Close()

        Assert.Contains("Logs: 3", shown)
        Assert.Contains("Finds: 2", shown)
        Assert.Contains("Didn't find: 1", shown)
        Assert.Contains("Average time between finds: 600 minutes", shown)
    End Sub

    <Fact>
    Public Sub FieldNotesForADateComeFromTheDatabase()
        ' GC111 and GC222 share one day, one found and one not; GC333 was found the next day and
        ' must not appear.
        Setting("Database", NewDatabase(Path.Combine(NewFolder(), "caches.cdb"),
            "INSERT INTO CachesAll (Code, Name, Found, DNF, FoundByMeDate, DNFDate) VALUES ('GC111', 'a', 1, 0, '2024-05-01', NULL), ('GC222', 'b', 0, 1, NULL, '2024-05-01'), ('GC333', 'c', 1, 0, '2024-05-02', NULL)",
            "INSERT INTO CacheMemo VALUES ('GC111', 'hint$~Thanks, for the cache')"))
        Dim fn As New frmFieldNotes
        Dim shown As String = Nothing
        fn.Show()
        ' The handler picks the day and reads back how the date picker displays it.
        WhenShown("frmGetDate", Sub(f)
                                    CType(f, frmGetDate).dtpDate.Value = New Date(2024, 5, 1)
                                    shown = CType(f, frmGetDate).dtpDate.Text
                                    f.Close()
                                End Sub)
        fn.miCreateFNForDate.PerformClick()
        Dim table As DataTable = Rows(fn)
        fn.Close()

        Assert.Equal("2024-05-01", shown)
        Assert.Equal(2, table.Rows.Count)
        Assert.Equal("GC111", table.Rows(0)(0))
        Assert.Equal("2024-05-01T13:00Z", table.Rows(0)(1))
        Assert.Equal("Found it", table.Rows(0)(2))
        ' Only the part of the memo after "$~" is taken, and its comma is expected to be dropped.
        Assert.Equal("Thanks for the cache", table.Rows(0)(3))
        Assert.Equal("2024-05-01T13:00Z", table.Rows(1)(1))
        Assert.Equal("Didn't find it", table.Rows(1)(2))
    End Sub

    <Fact>
    Public Sub TheCacheNumberRunsOnInTheSettingsFileAndTheDateGoesIn()
        ' The counter lives in the settings folder beside the program; removing it makes numbering
        ' start at 1.
        Dim counter As String = Path.Combine(Controls.Standard.getAppPath(), "settings", "CacheCount.txt")
        If IO.File.Exists(counter) Then IO.File.Delete(counter)
        Dim fn As New frmFieldNotes
        fn.Show()
        fn.tbLog.Text = ""
        fn.miInsertCacheCount.PerformClick()
        fn.miInsertCacheCount.PerformClick()
        ' Two inserts give "#1" and "#2", and the file then holds the next number, 3.
        Assert.Equal("#1#2", fn.tbLog.Text)
        Assert.Equal("3", IO.File.ReadAllText(counter))
        ' With an empty clipboard, paste must leave the text unchanged.
        Clipboard.Clear()
        fn.ActiveControl = fn.tbLog
        fn.tbLog.Select(4, 0)
        fn.miPaste.PerformClick()
        Assert.Equal("#1#2", fn.tbLog.Text)

        ' Times are taken before and after, since the minute may turn over between the two menu
        ' clicks.
        Dim before As String = String.Format("{0:g}", Now)
        fn.tbLog.Text = ""
        fn.miInsertDateAndTime.PerformClick()
        fn.miCacheCountAndDate.PerformClick()
        Dim after As String = String.Format("{0:g}", Now)
        ' The cache count continues from the file at 3, after the date inserted first.
        Assert.Contains(fn.tbLog.Text, {before & "#3 - " & before, before & "#3 - " & after, after & "#3 - " & after})
        fn.Close()
    End Sub

End Class
