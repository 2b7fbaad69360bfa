Imports System.Reflection
Imports PPC_GC_Tools

''' <summary>
''' The file browser, the settings and the grids on this host.
''' </summary>
Public Class HostTests

    ''' <summary>
    ''' Names sorts ordinally and joins with |, so the expected strings do not depend on listing
    ''' order; .. sorts first because a dot comes before letters and digits.
    ''' </summary>
    Private Function Names(ByVal tl As TreeList) As String
        Dim items As New List(Of String)
        For Each item As ListViewItem In tl.ListView1.Items
            items.Add(item.Text)
        Next
        items.Sort(StringComparer.Ordinal)
        Return String.Join("|", items.ToArray())
    End Function

    ''' <summary>
    ''' Pick only sets the selection, and the test expects the selection alone to open a folder or
    ''' to go up.
    ''' </summary>
    Private Sub Pick(ByVal tl As TreeList, ByVal name As String)
        For Each item As ListViewItem In tl.ListView1.Items
            item.Selected = (item.Text = name)
        Next
    End Sub

    <Fact>
    Public Sub TreeListShowsFoldersAndFilesGoesUpFiltersAndWritesThePickedPath()
        Dim folder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(folder, "probe"))
        IO.File.WriteAllText(Path.Combine(folder, "a.txt"), "a")
        IO.File.WriteAllText(Path.Combine(folder, "b.cdb"), "b")
        ' The list is driven with backslash paths, so forward slashes in the temp path are
        ' replaced.
        Dim devicePath As String = folder.Replace("/", "\")

        Dim tl As New TreeList
        ' texX receives the picked path, so it must hold a text box before Button1 is pressed.
        MainModule.texX = New TextBox
        tl.Show()
        tl.targetDirectory = devicePath
        tl.LoadTree()
        Assert.Equal("..|a.txt|b.cdb|probe", Names(tl))

        Pick(tl, "probe")
        Assert.Equal(devicePath & "\probe", tl.lastdir)
        ' The empty probe folder lists only the up entry, and going up leaves lastdir with a
        ' trailing backslash.
        Assert.Equal("..", Names(tl))
        Pick(tl, "..")
        Assert.Equal(devicePath & "\", tl.lastdir)

        ' The pattern narrows only the files; the up entry and the folder stay.
        tl.TextBox1.Text = "*.cdb"
        Assert.Equal("..|b.cdb|probe", Names(tl))
        Pick(tl, "b.cdb")
        tl.Button1.PerformClick()
        Assert.Equal(devicePath & "\b.cdb", MainModule.texX.Text)
        ' Button1 writes the full path of the picked file and hides the list.
        Assert.False(tl.Visible)
    End Sub

    <Fact>
    Public Sub SettingsAreKeptPerKeyBesideTheProgram()
        ' Each key is stored as its own XML file in a settings folder beside the program, and an
        ' unknown key reads as Nothing.
        Setting("TestKey", "a value")
        Assert.Equal("a value", Setting("TestKey"))
        Assert.True(IO.File.Exists(Path.Combine(Controls.Standard.getAppPath(), "settings", "TestKey.xml")))
        Assert.Null(Setting("NoSuchKey"))
    End Sub

    <Fact>
    Public Sub DataGridExScrollsOnADragWithTheButtonDownAndStopsAtTheEnds()
        Dim table As New DataTable
        table.Columns.Add("Code")
        table.Columns.Add("Name")
        table.Columns.Add("Place")
        table.Columns.Add("Owner")
        For i As Integer = 1 To 100
            table.Rows.Add("GC" & i)
        Next
        Dim form As New Form With {.ClientSize = New Size(240, 200)}
        Dim grid As New Controls.DataGridEx With {.Dock = DockStyle.Fill, .DataSource = table}
        form.Controls.Add(grid)
        form.Show()
        Application.DoEvents()
        ' The vertical bar is read from a non-public field of the DataGrid base class.
        Dim bar As ScrollBar = CType(GetType(DataGrid).GetField("vert_scrollbar", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(grid), ScrollBar)

        Dim raise = Sub(name As String, button As MouseButtons, x As Integer, y As Integer)
                        GetType(Controls.DataGridEx).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {New MouseEventArgs(button, 1, x, y, 0)})
                    End Sub
        ' A move without a button held leaves the bar at 0.
        raise("OnMouseMove", MouseButtons.None, 100, 10)
        Assert.Equal(0, bar.Value)

        raise("OnMouseDown", MouseButtons.Left, 100, 150)
        ' Dragging 50 px up from the press moves the bar to 10; far drags up or down stop at
        ' Maximum and at 0.
        raise("OnMouseMove", MouseButtons.Left, 100, 100)
        Assert.Equal(10, bar.Value)
        raise("OnMouseMove", MouseButtons.Left, 100, -5000)
        Assert.Equal(bar.Maximum, bar.Value)
        raise("OnMouseMove", MouseButtons.Left, 100, 5000)
        Assert.Equal(0, bar.Value)

        ' Sideways, a drag past 50 px moves a fifth of the way and stops at either end.
        Dim sideways As ScrollBar = CType(GetType(DataGrid).GetField("horiz_scrollbar", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(grid), ScrollBar)
        raise("OnMouseDown", MouseButtons.Left, 100, 100)
        raise("OnMouseMove", MouseButtons.Left, 160, 100)
        Assert.Equal(0, sideways.Value)
        ' x runs 100, 40, -20, -80, -140, -200, -260, which makes seven moves left of 60 px each;
        ' the test expects them to reach the right end.
        For x As Integer = 100 To -260 Step -60
            raise("OnMouseMove", MouseButtons.Left, x, 100)
        Next
        Assert.Equal(sideways.Maximum, sideways.Value)
        form.Close()
    End Sub

End Class
