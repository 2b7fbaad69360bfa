Imports System.Data.SQLite
Imports System.Globalization

''' <summary>
''' The program's main window: the caches of the open database above the navigation bar, and the
''' joins to the dialogs.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Empty matches every cache, since the query wraps it as "%%".
    ''' </summary>
    Private strFilter As String = ""

#Region " Connection "
    ''' <summary>
    ''' The cache database kept under the settings key "Database".
    ''' </summary>
    Public Shared Function GetConnectionString() As String
        ' The connection always follows the saved setting, not the text box;
        ' tbDatabase_TextChanged saves the box before reloading so the two stay equal.
        Return "Data Source = " & SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Load, "Database", "emptykey")
    End Function
#End Region

#Region " Load "
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbDatabase.Text = SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Load, "Database", "emptykey")
        ' LoadCaches reads the box filled on the line above, so this order matters.
        LoadCaches()
        ShowCenter()
        ' Only a path the file browser writes later is saved and reloads the list.
        AddHandler tbDatabase.TextChanged, AddressOf tbDatabase_TextChanged
    End Sub
#End Region

#Region " Caches list "
    ''' <summary>
    ''' Fills the list with the caches whose code or name contains the filter; corrected
    ''' coordinates stand in for the original ones. Without a database the list stays empty.
    ''' </summary>
    Public Sub LoadCaches()
        Dim table As New DataTable("CachesAll")
        ' An unset or missing file gives an empty table, so the grid is cleared instead of
        ' querying a path that is not there.
        If tbDatabase.Text <> "" AndAlso IO.File.Exists(tbDatabase.Text) Then
            Using cn As New SQLiteConnection(GetConnectionString())
                ' IFNULL takes the corrected value when one is stored, so every later reader of
                ' Latitude and Longitude in this form works on the corrected point.
                Dim cm As New SQLiteCommand("SELECT Code, Name, IFNULL(CorrectedLatitude, Latitude) AS Latitude, IFNULL(CorrectedLongitude, Longitude) AS Longitude, Found, DNF FROM CachesAll WHERE Code LIKE @filter OR Name LIKE @filter ORDER BY Code", cn)
                ' A filter "mill" becomes "%mill%" and matches it anywhere in code or name; SQLite
                ' LIKE ignores ASCII case, and "%" or "_" typed into the filter act as wildcards.
                cm.Parameters.AddWithValue("@filter", "%" & strFilter & "%")
                cn.Open()
                ' Load reads every row before End Using closes the connection, so the grid needs
                ' no open connection.
                table.Load(cm.ExecuteReader())
            End Using
        End If
        dgCaches.DataSource = table
    End Sub

    ''' <summary>
    ''' The row the list's cursor stands on, or Nothing when the list is empty.
    ''' </summary>
    Private Function SelectedCache() As DataRowView
        If dgCaches.DataSource Is Nothing Then Return Nothing
        ' The currency manager for the bound table holds the row the grid cursor stands on.
        Dim cm As CurrencyManager = CType(Me.BindingContext(dgCaches.DataSource), CurrencyManager)
        ' An empty result, or no current row, gives Nothing; every caller in this form exits on
        ' Nothing.
        If cm.Count = 0 OrElse cm.Position < 0 Then Return Nothing
        Return CType(cm.Current, DataRowView)
    End Function

    Private Sub tbDatabase_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Saved before reloading because LoadCaches connects through GetConnectionString, which
        ' reads this setting.
        SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Save, "Database", tbDatabase.Text)
        LoadCaches()
    End Sub
#End Region

#Region " Settings "
    Private Sub miDatabase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDatabase.Click
        ' The file browser writes the chosen path into the box.
        MainModule.texX = tbDatabase
        MainModule.TL.Show()
        MainModule.TL.TextBox1.Text = "*.cdb"
    End Sub

    Private Sub miPlaceSearchPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPlaceSearchPath.Click
        ChooseFolder("PlaceSearchPath")
    End Sub

    Private Sub miFNCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFNCopy.Click
        ChooseFolder("FNCopy")
    End Sub

    ''' <summary>
    ''' The folder saved under Key preselects the dialog, and Key is only overwritten when the
    ''' dialog ends with OK.
    ''' </summary>
    Private Sub ChooseFolder(ByVal Key As String)
        Dim fbd As New Controls.FolderBrowserDialog
        fbd.SelectedPath = SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Load, Key, "emptykey")
        If fbd.ShowDialog() = DialogResult.OK Then
            SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Save, Key, fbd.SelectedPath)
        End If
        fbd.Dispose()
    End Sub
#End Region

#Region " NavBar "
    Private Sub NavBar1_ActionButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavBar1.ActionButtonClick
        ' The name of the clicked control picks the action; any other name does nothing.
        Select Case CType(sender, Control).Name
            Case "pbFieldNotes"
                Dim fn As New frmFieldNotes
                fn.ShowDialog()
                fn.Dispose()
            Case "pbFieldNotesContext"
                ShowFieldNotesForCache()
            Case "pbSetAsCenter"
                SetCenter()
            Case "pbFilter"
                Dim bib As New frmBigInputBox
                bib.CaptionTitle = "Filter"
                bib.Info = "Code or name contains:"
                bib.TextBoxText = strFilter
                bib.ShowDialog()
                ' The box's text is taken back however the dialog closed, then the list is
                ' reloaded with it.
                strFilter = bib.TextBoxText
                bib.Dispose()
                LoadCaches()
        End Select
    End Sub

    Private Sub ShowFieldNotesForCache()
        Dim cache As DataRowView = SelectedCache()
        If cache Is Nothing Then Exit Sub
        Dim fn As New frmFieldNotes
        ' Only the log section after "$~" goes into the note; "hint$~Thanks" gives "Thanks", and a
        ' note without the marker gives an empty log.
        fn.LogText = SplitUserNote(GetUserNote(cache("Code").ToString()))(1)
        ' A found cache wins over a DNF; with neither set, LogType is left as the form has it.
        If cache("Found").ToString() = "1" Then
            fn.LogType = "Found"
        ElseIf cache("DNF").ToString() = "1" Then
            fn.LogType = "DNF"
        End If
        fn.GCCode = cache("Code").ToString()
        fn.ShowDialog()
        fn.Dispose()
    End Sub

    ''' <summary>
    ''' The centre comes from the selected cache, typed coordinates or a place, and is kept in
    ''' degrees, south and west negative.
    ''' </summary>
    Private Sub SetCenter()
        frmSetCenter.ShowDialog()
        ' Cancel leaves the stored centre as it was.
        If frmSetCenter.ClickedCancel Then Exit Sub

        Dim lat, lon As Double
        Select Case frmSetCenter.WhatCenter
            Case "Place"
                Dim sp As New frmSearchPlace
                sp.ShowDialog()
                ' A cancelled search, "ERROR" in either coordinate or no latitude at all ends here
                ' and keeps the old centre.
                If sp.ClickedCancel OrElse sp.Latitude = "ERROR" OrElse sp.Longitude = "ERROR" OrElse sp.Latitude Is Nothing Then Exit Sub
                lat = Double.Parse(sp.Latitude, CultureInfo.InvariantCulture)
                lon = Double.Parse(sp.Longitude, CultureInfo.InvariantCulture)
                sp.Dispose()
            Case "Coordinates"
                ' The hemisphere letter, not the typed digits, decides the sign: "S" for the
                ' latitude and "W" for the longitude make it negative.
                lat = ToDegrees(Coordinates.Conversions.MinDec2DegDec(frmSetCenter.GetCoordinateNS, 1), frmSetCenter.GetNS = "S")
                lon = ToDegrees(Coordinates.Conversions.MinDec2DegDec(frmSetCenter.GetCoordinateEW, 2), frmSetCenter.GetEW = "W")
            Case "SelectedCache"
                Dim cache As DataRowView = SelectedCache()
                If cache Is Nothing Then Exit Sub
                ' These are the list's values, so a corrected point is used where one exists.
                lat = CDbl(cache("Latitude"))
                lon = CDbl(cache("Longitude"))
            Case Else
                Exit Sub
        End Select

        ' Stored with the invariant culture so ShowCenter's invariant parse reads them back on any
        ' system.
        SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Save, "CenterLatitude", lat.ToString(CultureInfo.InvariantCulture))
        SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Save, "CenterLongitude", lon.ToString(CultureInfo.InvariantCulture))
        ShowCenter()
    End Sub

    ''' <summary>
    ''' ToDegrees("52.516667°", True) strips the degree sign, parses 52.516667 and returns
    ''' -52.516667.
    ''' </summary>
    Private Function ToDegrees(ByVal DegDec As String, ByVal Negative As Boolean) As Double
        Dim value As Double = Double.Parse(Replace(DegDec, "°", ""), CultureInfo.InvariantCulture)
        If Negative Then value = -value
        Return value
    End Function

    Private Sub ShowCenter()
        Dim lat As String = SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Load, "CenterLatitude", "emptykey")
        Dim lon As String = SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Load, "CenterLongitude", "emptykey")
        ' Either value being Nothing leaves the label as it is.
        If lat Is Nothing OrElse lon Is Nothing Then Exit Sub
        lbCenter.Text = "Centre: " & FormatCoordinate(Double.Parse(lat, CultureInfo.InvariantCulture), 1) & " " & FormatCoordinate(Double.Parse(lon, CultureInfo.InvariantCulture), 2)
    End Sub

    ''' <summary>
    ''' "N 52° 10.123'" and the like; NSEW 1 for a latitude, 2 for a longitude.
    ''' </summary>
    Private Function FormatCoordinate(ByVal DegDec As Double, ByVal NSEW As Integer) As String
        Dim prefix As String
        ' NSEW 1 picks N or S from the sign and any other value picks E or W; -13.4 with NSEW 2
        ' gives "W " followed by DegDec2MinDec of "13.4".
        If NSEW = 1 Then prefix = IIf(DegDec < 0, "S", "N") Else prefix = IIf(DegDec < 0, "W", "E")
        Return prefix & " " & Coordinates.Conversions.DegDec2MinDec(Math.Abs(DegDec).ToString(CultureInfo.InvariantCulture), NSEW)
    End Function
#End Region

#Region " User notes "
    Private Function GetUserNote(ByVal Code As String) As String
        Using cn As New SQLiteConnection(GetConnectionString())
            Dim cm As New SQLiteCommand("SELECT UserNote FROM CacheMemo WHERE Code = @code", cn)
            cm.Parameters.AddWithValue("@code", Code)
            cn.Open()
            Dim note As Object = cm.ExecuteScalar()
            ' ExecuteScalar gives Nothing when the code has no row and DBNull when the column is
            ' NULL; both mean no note.
            If note Is Nothing OrElse note Is DBNull.Value Then Return ""
            Return note.ToString()
        End Using
    End Function

    ''' <summary>
    ''' The notes before the first "$~" and the log section after it.
    ''' </summary>
    Private Function SplitUserNote(ByVal UserNote As String) As String()
        ' Only the first marker splits; any later "$~" stays inside the log section.
        Dim marker As Integer = UserNote.IndexOf("$~")
        If marker < 0 Then Return New String() {UserNote, ""}
        ' marker + 2 skips both marker characters: "hint$~Thanks" gives "hint" and "Thanks".
        Return New String() {UserNote.Substring(0, marker), UserNote.Substring(marker + 2)}
    End Function

    Private Sub miUserNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miUserNotes.Click
        Dim cache As DataRowView = SelectedCache()
        If cache Is Nothing Then Exit Sub
        Dim code As String = cache("Code").ToString()
        Dim parts() As String = SplitUserNote(GetUserNote(code))

        Dim un As New frmUserNotes
        un.UserNotes = parts(0)
        un.LogSection = parts(1)
        un.ShowDialog()
        If Not un.ClickedCancel Then
            Using cn As New SQLiteConnection(GetConnectionString())
                ' REPLACE swaps out the earlier row for the code only if Code is a unique key of
                ' CacheMemo; the whole note is written each time.
                Dim cm As New SQLiteCommand("INSERT OR REPLACE INTO CacheMemo (Code, UserNote) VALUES (@code, @note)", cn)
                cm.Parameters.AddWithValue("@code", code)
                ' Rejoined with one "$~" so SplitUserNote returns the same two parts again, as
                ' long as the notes part itself holds no "$~".
                cm.Parameters.AddWithValue("@note", un.UserNotes & "$~" & un.LogSection)
                cn.Open()
                cm.ExecuteNonQuery()
            End Using
        End If
        un.Dispose()
    End Sub
#End Region

#Region " Corrected coordinates "
    Private Sub miCorrectedCoordinates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCorrectedCoordinates.Click
        Dim cache As DataRowView = SelectedCache()
        If cache Is Nothing Then Exit Sub
        Dim lat As Double = CDbl(cache("Latitude"))
        Dim lon As Double = CDbl(cache("Longitude"))

        Dim cc As New frmCorrectedCoordinates
        ' The dialog gets the magnitudes; the signs travel separately as NS and EW.
        cc.LatOriginal = Coordinates.Conversions.DegDec2MinDec(Math.Abs(lat).ToString(CultureInfo.InvariantCulture), 1)
        cc.LonOriginal = Coordinates.Conversions.DegDec2MinDec(Math.Abs(lon).ToString(CultureInfo.InvariantCulture), 2)
        cc.NS = IIf(lat < 0, "S", "N")
        cc.EW = IIf(lon < 0, "W", "E")
        ' The editable coordinates start as the current ones, which are already corrected if a
        ' correction was saved.
        cc.CoordinateNS = cc.LatOriginal
        cc.CoordinateEW = cc.LonOriginal
        cc.ShowDialog()
        If Not cc.ClickedCancel Then
            Using cn As New SQLiteConnection(GetConnectionString())
                Dim cm As New SQLiteCommand("UPDATE CachesAll SET CorrectedLatitude = @lat, CorrectedLongitude = @lon WHERE Code = @code", cn)
                ' Stored in signed decimal degrees, south and west negative, as the query's IFNULL
                ' expects them in place of Latitude and Longitude.
                cm.Parameters.AddWithValue("@lat", ToDegrees(Coordinates.Conversions.MinDec2DegDec(cc.CoordinateNS, 1), cc.NS = "S"))
                cm.Parameters.AddWithValue("@lon", ToDegrees(Coordinates.Conversions.MinDec2DegDec(cc.CoordinateEW, 2), cc.EW = "W"))
                cm.Parameters.AddWithValue("@code", cache("Code").ToString())
                cn.Open()
                cm.ExecuteNonQuery()
            End Using
            ' Reloaded so the list shows the corrected point and later readers get it.
            LoadCaches()
        End If
        cc.Dispose()
    End Sub
#End Region

End Class
