Imports PPC_GC_Tools

''' <summary>
''' The main window and the dialogs it joins, on a database made from the shipped SQL.
''' </summary>
Public Class MainWindowTests
    Inherits UserFieldNotesKept

    ''' <summary>
    ''' Path of the database that OpenMain builds, kept so that tests can query what the window
    ''' wrote.
    ''' </summary>
    Private database As String

    Private Function OpenMain() As frmMain
        ' There are two caches: GC111, north and east and found, and GC222, south and west and not
        ' found. The memo holds user notes and a log section joined by $~, as the notes test reads
        ' them back.
        database = NewDatabase(Path.Combine(NewFolder(), "caches.cdb"),
            "INSERT INTO CachesAll (Code, Name, Latitude, Longitude, Found, DNF) VALUES ('GC111', 'Old mill', 52.16872, 13.34093, 1, 0), ('GC222', 'River bend', -33.5, -70.25, 0, 1)",
            "INSERT INTO CacheMemo VALUES ('GC111', 'hint: tree$~Thanks')")
        ' The test expects the main window to load its list from the Database setting, so the path
        ' is stored before the window is created.
        Setting("Database", database)
        Dim main As New frmMain
        main.Show()
        Return main
    End Function

    Private Function Listed(ByVal main As frmMain) As Integer
        ' Listed counts the rows of the table bound to the cache grid.
        Return CType(main.dgCaches.DataSource, DataTable).Rows.Count
    End Function

    <Fact>
    Public Sub WithoutADatabaseTheListIsEmpty()
        ' An empty Database setting gives an empty list, and the nav bar still ends at the bottom
        ' of the client area.
        Setting("Database", "")
        Dim main As New frmMain
        main.Show()
        Assert.Equal(0, Listed(main))
        Assert.True(main.NavBar1.Bottom = main.ClientSize.Height)
        main.Close()
    End Sub

    <Fact>
    Public Sub TheDatabaseIsPickedWithTheFileBrowserAndTheFoldersWithTheFolderDialog()
        Dim main As frmMain = OpenMain()
        Assert.Equal(2, Listed(main))

        ' Clearing the setting first makes the assert below prove that the file browser wrote it.
        Setting("Database", "")
        main.miDatabase.PerformClick()
        ' TL is the tree list that the menu item shows. The test points it at the database folder,
        ' names the file in TextBox2 and confirms with Button1, and the setting comes back with
        ' backslashes.
        MainModule.TL.targetDirectory = Path.GetDirectoryName(database).Replace("/", "\")
        MainModule.TL.LoadTree()
        MainModule.TL.TextBox2.Text = "caches.cdb"
        MainModule.TL.Button1.PerformClick()
        Assert.Equal(database.Replace("/", "\"), Setting("Database"))
        Assert.Equal(2, Listed(main))

        Dim folder As String = NewFolder()
        ' The timer in WhenShown ticks inside the modal dialog's message loop, so the answer is
        ' set up before the click that opens the dialog.
        WhenShown("FolderBrowserForm", Sub(f)
                                           Dim browser As Controls.FolderBrowserForm = CType(f, Controls.FolderBrowserForm)
                                           Dim node As TreeNode = browser.tvFolders.Nodes(0)
                                           ' The temp path is split on / and walked down from the
                                           ' first root node, expanding each node before searching
                                           ' its children.
                                           For Each part As String In folder.Split("/"c)
                                               If part = "" Then Continue For
                                               node.Expand()
                                               node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = part)
                                           Next
                                           browser.tvFolders.SelectedNode = node
                                           browser.btOK.PerformClick()
                                       End Sub)
        main.miPlaceSearchPath.PerformClick()
        Assert.Equal(folder, Setting("PlaceSearchPath"))
        main.Close()
    End Sub

    <Fact>
    Public Sub UserNotesAreKeptAndTheirLogSectionFillsAFieldNote()
        Dim main As frmMain = OpenMain()
        WhenShown("frmUserNotes", Sub(f)
                                      Dim un As frmUserNotes = CType(f, frmUserNotes)
                                      ' The dialog splits the memo at $~ into user notes and a log
                                      ' section, and OK stores them joined the same way.
                                      Assert.Equal("hint: tree", un.UserNotes)
                                      Assert.Equal("Thanks", un.LogSection)
                                      un.LogSection = "Found it at last"
                                      un.miOK.PerformClick()
                                  End Sub)
        main.miUserNotes.PerformClick()
        Assert.Equal("hint: tree$~Found it at last", Query(database, "SELECT UserNote FROM CacheMemo WHERE Code = 'GC111'"))

        ' The answers are copied out of the dialog so that the asserts run after the click
        ' returns, outside the timer tick.
        Dim code As String = "", log As String = "", type As Object = Nothing
        WhenShown("frmFieldNotes", Sub(f)
                                       Dim fn As frmFieldNotes = CType(f, frmFieldNotes)
                                       code = fn.tbGCCode.Text
                                       log = fn.tbLog.Text
                                       type = fn.cboLogType.SelectedItem
                                       fn.Close()
                                   End Sub)
        ' The field note for the current cache, GC111, takes the saved log section as its text
        ' and, for this found cache, the type Found it.
        Click(main.NavBar1.pbFieldNotesContext)
        Assert.Equal("GC111", code)
        Assert.Equal("Found it at last", log)
        Assert.Equal("Found it", type)
        main.Close()
    End Sub

    <Fact>
    Public Sub TheCentreComesFromTypedCoordinatesOrAPlace()
        Dim main As frmMain = OpenMain()
        WhenShown("frmSetCenter", Sub(f)
                                      Dim sc As frmSetCenter = CType(f, frmSetCenter)
                                      sc.rbCoordinates.Checked = True
                                      ' The click turns the hemisphere to S, as the centre label
                                      ' shows, and the minutes are typed without a sign.
                                      Click(sc.cbCenterNS)
                                      sc.tbMinDecNS.SetText("33° 30.000'")
                                      sc.tbMinDecEW.SetText("013° 20.456'")
                                      Click(sc.btOK)
                                  End Sub)
        Click(main.NavBar1.pbSetAsCenter)
        Assert.Equal("Centre: S 33° 30.000' E 013° 20.456'", main.lbCenter.Text)

        Dim places As String = NewFolder()
        ' A one-row Places table goes into DE.sqlite on the place search path; the dialog names DE
        ' as its country, and the search for Berl finds Berlin.
        NewDatabase(Path.Combine(places, "DE.sqlite"), "INSERT INTO Places (col_1, col_2, col_3, col_4, col_9, col_10) VALUES ('DE', '10115', 'Berlin', 'Berlin', '52.532', '13.3846')")
        Setting("PlaceSearchPath", places)
        WhenShown("frmSetCenter", Sub(f)
                                      Dim sc As frmSetCenter = CType(f, frmSetCenter)
                                      Assert.Equal("DE", sc.WhatCountry)
                                      sc.rbPlace.Checked = True
                                      ' The place search opens as a second modal dialog while the
                                      ' first one still runs, so its answer is queued inside the
                                      ' first answer.
                                      WhenShown("frmSearchPlace", Sub(g)
                                                                      Dim sp As frmSearchPlace = CType(g, frmSearchPlace)
                                                                      sp.tbSearchPlace.Text = "Berl"
                                                                      Click(sp.btSearchPlace)
                                                                      sp.miSelect.PerformClick()
                                                                  End Sub)
                                      Click(sc.btOK)
                                  End Sub)
        Click(main.NavBar1.pbSetAsCenter)
        ' 52.532° is 52° plus 0.532 × 60 = 31.920', and 13.3846° is 13° plus 0.3846 × 60 =
        ' 23.076'.
        Assert.Equal("Centre: N 52° 31.920' E 013° 23.076'", main.lbCenter.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub CorrectedCoordinatesAreStoredAndListed()
        Dim main As frmMain = OpenMain()
        ' Row 1 is GC222, at -33.5 and -70.25.
        main.dgCaches.CurrentRowIndex = 1
        WhenShown("frmCorrectedCoordinates", Sub(f)
                                                 Dim cc As frmCorrectedCoordinates = CType(f, frmCorrectedCoordinates)
                                                 ' The dialog shows the latitude unsigned, with S and
                                                 ' W held apart; only the latitude changes, to 33°
                                                 ' 45.000'.
                                                 Assert.Equal("33° 30.000'", cc.LatOriginal)
                                                 Assert.Equal("S", cc.NS)
                                                 Assert.Equal("W", cc.EW)
                                                 cc.tbMinDecNS.SetText("33° 45.000'")
                                                 Click(cc.btOK)
                                             End Sub)
        main.miCorrectedCoordinates.PerformClick()
        ' Kept south, 33° 45' is stored as -33.75 in CorrectedLatitude. The unchanged longitude is
        ' stored too, and the grid's Latitude column shows the corrected value.
        Assert.Equal(-33.75, CDbl(Query(database, "SELECT CorrectedLatitude FROM CachesAll WHERE Code = 'GC222'")), 5)
        Assert.Equal(-70.25, CDbl(Query(database, "SELECT CorrectedLongitude FROM CachesAll WHERE Code = 'GC222'")), 5)
        Assert.Equal(-33.75, CDbl(CType(main.dgCaches.DataSource, DataTable).Rows(1)("Latitude")), 5)
        main.Close()
    End Sub

    <Fact>
    Public Sub TheFilterNarrowsTheList()
        Dim main As frmMain = OpenMain()
        WhenShown("frmBigInputBox", Sub(f)
                                        ' Setting the text and closing the box answers it, and
                                        ' only Old mill, GC111, contains mill.
                                        CType(f, frmBigInputBox).TextBoxText = "mill"
                                        f.Close()
                                    End Sub)
        Click(main.NavBar1.pbFilter)
        Assert.Equal(1, Listed(main))
        Assert.Equal("GC111", CType(main.dgCaches.DataSource, DataTable).Rows(0)("Code"))
        main.Close()
    End Sub

End Class
