Imports System.Globalization
Imports Coordinates

''' <summary>
''' The library as another program uses it: a grid with an icon column and coloured rows, the
''' compass and picture buttons with the folder dialog, and one typed coordinate converted and
''' measured against a second point.
''' </summary>
Public Class frmExample
    Inherits Form

    ''' <summary>
    ''' The table style added in the constructor has MappingName "Caches", the name of the DataTable
    ''' bound here; the grid applies a style only to the table whose name it matches, so both names
    ''' must change together.
    ''' </summary>
    Private WithEvents dgCaches As New Global.Controls.DataGridEx
    ''' <summary>
    ''' Its Text, set to "N" below, is read as the hemisphere of the typed latitude: "S" makes the
    ''' latitude negative, and any change of the text recomputes the result.
    ''' </summary>
    Private WithEvents btNS As New Global.Controls.ButtonNSEW
    Private WithEvents btFolder As New Global.Controls.ButtonEx
    Private lbFolder As New Label
    ''' <summary>
    ''' While any digit place of either box still shows "_", the result label stays empty.
    ''' </summary>
    Private WithEvents tbLatitude As New Global.Controls.MaskedBox
    Private WithEvents tbLongitude As New Global.Controls.MaskedBox
    Private lbResult As New Label

    ' The second point: N 52° 31.000' E 013° 24.000'.
    Private Const TargetLatitude As Double = 52.516667
    ''' <summary>
    ''' 31.000' is 31/60 = 0.516667° and 24.000' is 24/60 = 0.4°, so the two constants are that
    ''' point in decimal degrees north and east.
    ''' </summary>
    Private Const TargetLongitude As Double = 13.4

    Public Sub New()
        Me.Text = "Controls example"
        Me.ClientSize = New Size(240, 320)

        ' The first four characters of a Cache value are the flags that colour its row.
        Dim table As New DataTable("Caches")
        table.Columns.Add("Found")
        table.Columns.Add("Cache")
        table.Rows.Add("1", "0100GC111 Old mill")
        table.Rows.Add("0", "1000GC222 River bend")
        table.Rows.Add("0", "0001GC333 Quarry")
        table.Rows.Add("1", "0010GC444 Archived")
        dgCaches.Bounds = New Rectangle(0, 0, 240, 110)
        dgCaches.DataSource = table
        Dim style As New DataGridTableStyle With {.MappingName = "Caches"}
        ' VGAFactor is 2 above 96 dpi and 1 otherwise; it asks the screen once and caches the
        ' answer.
        Dim found As New Global.Controls.DataGridEx.IconColumn(dgCaches, Global.Controls.Standard.VGAFactor(), "found")
        found.MappingName = "Found"
        found.HeaderText = ""
        found.Width = 20
        style.GridColumnStyles.Add(found)
        Dim cache As New Global.Controls.DataGridEx.CustomSelectionColumn(dgCaches, True)
        cache.MappingName = "Cache"
        cache.HeaderText = "Cache"
        cache.Width = 180
        style.GridColumnStyles.Add(cache)
        dgCaches.TableStyles.Add(style)

        btNS.Bounds = New Rectangle(4, 116, 30, 22)
        tbLatitude.Bounds = New Rectangle(38, 116, 90, 21)
        ' Setting Mask also resets Text to "__° __.___'", seven empty digit places, so both boxes
        ' start empty and the result starts blank.
        tbLatitude.Mask = "##° ##.###'"
        tbLongitude.Bounds = New Rectangle(132, 116, 100, 21)
        ' Three degree places, as longitudes run past 99.
        tbLongitude.Mask = "###° ##.###'"
        btNS.Text = "N"
        lbResult.Bounds = New Rectangle(4, 142, 232, 110)
        btFolder.Bounds = New Rectangle(4, 258, 80, 24)
        btFolder.Text = "Folder..."
        lbFolder.Bounds = New Rectangle(88, 262, 148, 40)

        Me.Controls.AddRange(New Control() {dgCaches, btNS, tbLatitude, tbLongitude, lbResult, btFolder, lbFolder})
    End Sub

    Private Sub btFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFolder.Click
        Dim fbd As New Global.Controls.FolderBrowserDialog
        If fbd.ShowDialog() = DialogResult.OK Then lbFolder.Text = fbd.SelectedPath
        fbd.Dispose()
    End Sub

    Private Sub Coordinate_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbLatitude.TextChanged, tbLongitude.TextChanged, btNS.TextChanged
        Dim lat As String = Replace(tbLatitude.Text, "_", "0")
        Dim lon As String = Replace(tbLongitude.Text, "_", "0")
        ' Both boxes must be complete before anything is parsed; while a place is still empty the
        ' label is cleared instead of showing a partial point.
        If tbLatitude.Text.Contains("_") OrElse tbLongitude.Text.Contains("_") Then
            lbResult.Text = ""
            Exit Sub
        End If

        Dim point As New Conversions.UTMStruct
        ' The second argument is 1 for a latitude and 2 for a longitude, as in the main window;
        ' the degree sign is stripped and the number parsed with the invariant culture, so a
        ' culture with a decimal comma reads the same value.
        point.Latitude = Double.Parse(Replace(Conversions.MinDec2DegDec(lat, 1), "°", ""), CultureInfo.InvariantCulture)
        ' Only the latitude takes a sign; the longitude is always taken as east, which the DMS
        ' line also prints.
        If btNS.Text = "S" Then point.Latitude = -point.Latitude
        point.Longitude = Double.Parse(Replace(Conversions.MinDec2DegDec(lon, 2), "°", ""), CultureInfo.InvariantCulture)
        ' The UTM line below reads ZoneNumber, ZoneLetter, UtmE and UtmN from point after this
        ' call, so the call must follow the two coordinates.
        Conversions.WGS84toUTM(point)

        Dim way As Calculations.Coordinate = Calculations.CalculateIntersection(point.Latitude, point.Longitude, TargetLatitude, TargetLongitude, DistanceAngle:=True)
        ' Distance and direction are rounded to whole numbers, and the direction is also shown as
        ' Grad2Bearing's text for the same angle.
        lbResult.Text = "Degrees: " & point.Latitude.ToString("0.00000", CultureInfo.InvariantCulture) & " " & point.Longitude.ToString("0.00000", CultureInfo.InvariantCulture) & vbCrLf &
            "DMS: " & btNS.Text & " " & Conversions.MinDec2DMS(lat, 1) & " E " & Conversions.MinDec2DMS(lon, 2) & vbCrLf &
            "UTM: " & point.ZoneNumber & point.ZoneLetter & " " & Math.Round(point.UtmE) & " " & Math.Round(point.UtmN) & vbCrLf &
            "To N 52° 31.000' E 013° 24.000': " & Math.Round(way.DistanceAB) & " m, " & Math.Round(way.GradAB) & "° " & Calculations.Grad2Bearing(way.GradAB)
    End Sub

End Class
