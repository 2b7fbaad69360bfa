Imports System.Reflection
Imports Coordinates

''' <summary>
''' The library's coordinates and controls.
''' </summary>
Public Class LibraryTests

    <Fact>
    Public Sub ConversionsBetweenTheCoordinateFormsOnBothAxes()
        ' The second argument is the axis: 1 gives two degree digits, and 2 pads the longitude to
        ' three. 10.123' / 60 = 0.168717°, which gives 52.16872° to five places.
        Assert.Equal("52.16872°", Conversions.MinDec2DegDec("52° 10.123'", 1))
        Assert.Equal("013.34093°", Conversions.MinDec2DegDec("013° 20.456'", 2))
        ' For seconds the minute fraction is multiplied by 60: 0.123' gives 07.380 and 0.456'
        ' gives 27.360.
        Assert.Equal("52° 10' 07.380""", Conversions.MinDec2DMS("52° 10.123'", 1))
        Assert.Equal("013° 20' 27.360""", Conversions.MinDec2DMS("013° 20.456'", 2))
        Assert.Equal("52° 10.123'", Conversions.DegDec2MinDec("52.16872", 1))
        Assert.Equal("013° 20.456'", Conversions.DegDec2MinDec("13.34093", 2))
        Assert.Equal("52° 10.123'", Conversions.DMS2MinDec("52° 10' 07.380""", 1))
        Assert.Equal("013° 20.456'", Conversions.DMS2MinDec("013° 20' 27.360""", 2))
    End Sub

    ''' <summary>
    ''' UTM fills only the latitude and longitude and lets WGS84toUTM derive the zone, band letter,
    ''' easting and northing.
    ''' </summary>
    Private Function UTM(ByVal lat As Double, ByVal lon As Double) As Conversions.UTMStruct
        Dim point As New Conversions.UTMStruct With {.Latitude = lat, .Longitude = lon}
        Return Conversions.WGS84toUTM(point)
    End Function

    <Fact>
    Public Sub UTMZonesAndTheWayBack()
        ' 13.34° E falls in zone 33, which spans 12° to 18° E, and 52.17° N falls in band U, which
        ' spans 48° to 56° N.
        Dim north As Conversions.UTMStruct = UTM(52.16872, 13.34093)
        Assert.Equal(33, north.ZoneNumber)
        Assert.Equal("U", north.ZoneLetter)
        Assert.Equal(386537, Math.Round(north.UtmE))
        Assert.Equal(5781102, Math.Round(north.UtmN))
        ' The coordinates are zeroed, so the test expects UTMtoWGS84 to write them back into north
        ' from easting, northing and zone alone, to four decimals.
        north.Latitude = 0
        north.Longitude = 0
        Conversions.UTMtoWGS84(north)
        Assert.Equal(52.16872, north.Latitude, 4)
        Assert.Equal(13.34093, north.Longitude, 4)

        ' South of the equator the northing counts from 10,000,000 m, so the mirrored point gives
        ' 10,000,000 - 5,781,102 = 4,218,898, in band F.
        Dim south As Conversions.UTMStruct = UTM(-52.16872, 13.34093)
        Assert.Equal("F", south.ZoneLetter)
        Assert.Equal(4218898, Math.Round(south.UtmN))

        ' At 60° N, 5° E the Norway exception turns zone 31 into 32, while 2° E stays in 31; 85° N
        ' lies beyond the UTM bands and gives zone 0.
        Assert.Equal(32, UTM(60, 5).ZoneNumber)
        Assert.Equal(31, UTM(60, 2).ZoneNumber)
        Assert.Equal(33, UTM(78, 15).ZoneNumber)
        Assert.Equal("X", UTM(78, 15).ZoneLetter)
        Assert.Equal(0, UTM(85, 15).ZoneNumber)

        Assert.False(Conversions.IsUTMZone(0))
        Assert.True(Conversions.IsUTMZone(1))
        Assert.True(Conversions.IsUTMZone(60))
        Assert.False(Conversions.IsUTMZone(61))
    End Sub

    <Fact>
    Public Sub ProjectionIntersectionDistanceAndBearing()
        ' This projects 10 km due east at 52° N. One degree of longitude there is about 111.3 km ×
        ' cos 52° ≈ 68.5 km, so the longitude grows by about 0.146° and the latitude stays 52.0.
        Dim east As Calculations.Coordinate = Calculations.CalculateBearing(52, 13, 90, 10000)
        Assert.Equal(52.0, east.Latitude, 3)
        Assert.Equal(13.1459, east.Longitude, 3)

        ' A bearing of 45° from the western point and 315° from the eastern point meet north of
        ' both, halfway at 13.5° E.
        Dim c As Calculations.Coordinate = Calculations.CalculateIntersection(52, 13, 52, 14, 45, 315)
        ' The back bearing at B is taken as the bearing at A plus 180°, so the point lies some 500 m
        ' from the exact one (52.3047, 13.5), and ErrorVector tells that.
        Assert.True(Math.Abs(c.Latitude - 52.3047) < 0.01 And Math.Abs(c.Longitude - 13.5) < 0.01, c.Latitude & " " & c.Longitude)
        Assert.True(c.ErrorVector > 0 And c.ErrorVector < 1000)
        ' South of the equator the point lies south as well.
        Dim south As Calculations.Coordinate = Calculations.CalculateIntersection(-52, 13, -52, 14, 135, 225)
        Assert.True(Math.Abs(south.Latitude + 52.3047) < 0.01 And Math.Abs(south.Longitude - 13.5) < 0.01, south.Latitude & " " & south.Longitude)

        ' With DistanceAngle set and no bearings, only the distance and the bearing from A to B
        ' are filled, about 130.3 km toward 329.06°, and Latitude stays 0.
        Dim way As Calculations.Coordinate = Calculations.CalculateIntersection(52, 13, 53, 12, DistanceAngle:=True)
        Assert.Equal(130321, way.DistanceAB, 0)
        Assert.Equal(329.06, way.GradAB, 2)
        Assert.Equal(0, way.Latitude)

        ' Grad2Bearing uses eight 45° sectors centred on the directions, each taking its upper
        ' bound: 22.5 is still N, 22.6 is NE, 202.5 is S and 337.5 is NW. 360 counts as N, and
        ' values below 0 or above 360 give ?.
        Assert.Equal("N", Calculations.Grad2Bearing(22.5))
        Assert.Equal("NE", Calculations.Grad2Bearing(22.6))
        Assert.Equal("S", Calculations.Grad2Bearing(202.5))
        Assert.Equal("NW", Calculations.Grad2Bearing(337.5))
        Assert.Equal("N", Calculations.Grad2Bearing(360))
        Assert.Equal("?", Calculations.Grad2Bearing(-1))
        Assert.Equal("?", Calculations.Grad2Bearing(361))
    End Sub

    <Fact>
    Public Sub ButtonNSEWFlipsToTheOppositeDirection()
        ' A click swaps N with S and E with W; any other text stays as it is.
        Dim button As New Controls.ButtonNSEW With {.Text = "N"}
        Click(button)
        Assert.Equal("S", button.Text)
        Click(button)
        Assert.Equal("N", button.Text)
        button.Text = "E"
        Click(button)
        Assert.Equal("W", button.Text)
        Click(button)
        Assert.Equal("E", button.Text)
        button.Text = "X"
        Click(button)
        Assert.Equal("X", button.Text)
    End Sub

    <Fact>
    Public Sub NavBarForwardsItsButtonsAndShowsAndHidesItsRows()
        Dim form As New Form With {.ClientSize = New Size(240, 300)}
        ' With Top at 278 in a client area 300 px tall, the collapsed 22 px bar ends at 300.
        Dim nav As New Controls.NavBar With {.Top = 278}
        form.Controls.Add(nav)
        form.Show()
        Dim pressed As Object = Nothing
        AddHandler nav.ActionButtonClick, Sub(sender, e) pressed = sender
        Click(nav.pbFieldNotes)
        Assert.Same(nav.pbFieldNotes, pressed)

        Assert.False(nav.pnlNav.Visible)
        Click(nav.pbShowNavBar)
        Assert.True(nav.pnlNav.Visible)
        ' Showing the rows grows the bar to 142 px and moves its Top to 158, so the bottom stays
        ' at 300; hiding them returns it to 22 px.
        Assert.Equal(142, nav.Height)
        Assert.Equal(300, nav.Bottom)
        ' Choosing Caches brings its actions panel to index 0 of the bar's controls, the front of
        ' the z-order.
        Click(nav.pbCaches)
        Assert.Equal(nav.pnlCachesActions, nav.Controls(0))
        Click(nav.pbShowNavBar)
        Assert.False(nav.pnlNav.Visible)
        Assert.Equal(22, nav.Height)
        Assert.Equal(300, nav.Bottom)
        form.Close()
    End Sub

    <Fact>
    Public Sub CustomSelectionColumnColoursRowsByTheFirstFlagInPriority()
        Dim table As New DataTable("Rows")
        table.Columns.Add("Flags")
        ' Against the expected colours, each row drops the flag that decided the row before it:
        ' the third flag gives Silver, the fourth IndianRed, the first Gold, the second
        ' SpringGreen, and no flag White.
        For Each flags As String In {"1111AB", "1101AB", "1100AB", "0100AB", "0000AB"}
            table.Rows.Add(flags)
        Next
        Dim form As New Form
        Dim grid As New Controls.DataGridEx With {.DataSource = table}
        form.Controls.Add(grid)
        form.Show()
        Dim column As New Controls.DataGridEx.CustomSelectionColumn(grid, True) With {.MappingName = "Flags"}
        Dim style As New DataGridTableStyle With {.MappingName = "Rows"}
        style.GridColumnStyles.Add(column)
        grid.TableStyles.Add(style)
        Dim source As CurrencyManager = CType(form.BindingContext(table), CurrencyManager)
        ' Paint is a non-public overload, so it is found by its exact seven parameter types.
        Dim paint As MethodInfo = GetType(Controls.DataGridEx.CustomSelectionColumn).GetMethod("Paint", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing,
            {GetType(Graphics), GetType(Rectangle), GetType(CurrencyManager), GetType(Integer), GetType(Brush), GetType(Brush), GetType(Boolean)}, Nothing)

        Dim expected() As Color = {Color.Silver, Color.IndianRed, Color.Gold, Color.SpringGreen, Color.White}
        For row As Integer = 0 To 4
            Using picture As New Bitmap(60, 20), g As Graphics = Graphics.FromImage(picture)
                paint.Invoke(column, New Object() {g, New Rectangle(0, 0, 60, 20), source, row, Brushes.White, Brushes.Black, False})
                ' The top pixel near the right edge is sampled, and each channel may differ from
                ' the expected colour by at most 11.
                Dim top As Color = picture.GetPixel(58, 0)
                Assert.True(Math.Abs(CInt(top.R) - expected(row).R) < 12 AndAlso Math.Abs(CInt(top.G) - expected(row).G) < 12 AndAlso Math.Abs(CInt(top.B) - expected(row).B) < 12,
                            "row " & row & ": " & top.ToString())
            End Using
        Next
        form.Close()
    End Sub

    <Fact>
    Public Sub StringPtrHoldsACopyOfItsString()
        Dim text As New Controls.gsDialog.StringPtr("\Storage Card\*.gpx")
        Assert.Equal("\Storage Card\*.gpx", text.ToString())
        text.Free()
    End Sub

End Class
