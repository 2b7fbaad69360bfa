Namespace Coordinates
Public Class Conversions
    ''' <summary>
    ''' Converts minutes decimal into degrees decimal
    ''' </summary>
    ''' <param name="MinDec">Angle in (NN)NN°MM.MMMMM Minuten Dezimal. Input both numeric and string</param>
    ''' <param name="NSEW">Norht South East West (NSEW) N=1 S=1 W=2 E=2</param>
    ''' <returns>Angle in (NN)NN.NNNNN° Degree Dezimal as String</returns>
    ''' <remarks></remarks>
    Public Shared Function MinDec2DegDec(ByVal MinDec As String, ByVal NSEW As Integer) As String
        'Remove "'"
        MinDec = Replace(MinDec, "'", "")
        'Take string before "°"
        Dim degrees As Integer = Integer.Parse(Left(MinDec, InStr(MinDec, "°") - 1))
        'Limit the degrees to the maximum of the axis
        degrees = CheckMaxGrad(degrees, NSEW)

        'Take the minutes after the "°"
        Dim minutes As Double = Double.Parse(Replace(Mid(MinDec, InStr(MinDec, "°") + 2), ".", DecimalSeperator))

        'Limit the minutes to less than 60
        minutes = CheckMaxMinSec(minutes)
        ' convert the minutes into fractions of a degree
        minutes /= 60

        'Format by axis
        If NSEW = 1 Then
            ' Output always uses "." whatever the culture, matching what the parsers expect.
            Return Replace(Format(degrees + minutes, "00.00000") & "°", DecimalSeperator, ".")
        ElseIf NSEW = 2 Then
            Return Replace(Format(degrees + minutes, "000.00000") & "°", DecimalSeperator, ".")
        End If
        'Error, return empty string
        Return ""
    End Function
    ''' <summary>
    ''' Converts minutes decimal into degrees minutes seconds
    ''' </summary>
    ''' <param name="MinDec">Angle in (NN)NN°MM.MMMMM Minuten Dezimal. Input both numeric and string</param>
    ''' <param name="NSEW">Norht South East West (NSEW) N=1 S=1 W=2 E=2</param>
    ''' <returns>Angle in (NN)NN° MM' SS.SSS" as string</returns>
    ''' <remarks></remarks>
    Public Shared Function MinDec2DMS(ByVal MinDec As String, ByVal NSEW As Integer) As String
        'define ALL variables
        Dim degmin As Integer
        Dim sec As Double
        Dim minutes As Double
        Dim gmsave As String = ""
        'Remove "'"
        MinDec = Replace(MinDec, "'", "")

        'Take string before "°"
        degmin = Integer.Parse(Left(MinDec, InStr(MinDec, "°") - 1))

        'Limit the degrees to the maximum of the axis
        degmin = CheckMaxGrad(degmin, NSEW)

        'Take the minutes after the "°"
        minutes = Double.Parse(Replace(Mid(MinDec, InStr(MinDec, "°") + 2), ".", DecimalSeperator))
        'Keep the fraction of the minutes
        sec = minutes - Int(minutes)
        ' extract the int part of the minutes
        Try
            minutes = Int(minutes)
        Catch Ex As Exception
            ' no min part error, so set it to zero
            minutes = 0
        End Try
        ' check if minutes are OK
        minutes = CheckMaxMinSec(minutes)
        ' convert the fraction of a minute into seconds
        Try
            sec = sec * 60
        Catch Ex As Exception
            sec = 0
        End Try

        Dim strdegree As String
        Dim strminutes As String

        'Format by axis
        If NSEW = 1 Then
            gmsave = Format(degmin, "00")
        ElseIf NSEW = 2 Then
            gmsave = Format(degmin, "000")
        End If
        strdegree = gmsave
        strminutes = Format(minutes, "00")
        Dim strsec As String = Format(sec, "00.000")
        'Build string ready for sending out minutes and seconds
        Dim fstring As String = strdegree & "° " & strminutes & "' " & strsec & Chr(34)
        Return Replace(fstring, DecimalSeperator, ".")
    End Function
    ''' <summary>
    ''' Converts degrees decimal into minutes decimal
    ''' </summary>
    ''' <param name="DegDec">Angle in (NN)NN.NNNNN° Degree Dezimal. Input both numeric and string</param>
    ''' <param name="NSEW">Norht South East West (NSEW) N=1 S=1 W=2 E=2</param>
    ''' <returns>Angle in (NN)NN°MM.MMMMM Minuten Dezimal as String</returns>
    ''' <remarks></remarks>
    Public Shared Function DegDec2MinDec(ByVal DegDec As String, ByVal NSEW As Integer) As String
        'Define all variables
        Dim degmin As Integer
        Dim minutes As Double
        Dim strdegree As String = ""
        'Change the decimalseperator from the systemsettings to "."
        DegDec = Replace(DegDec, DecimalSeperator, ".")

        'Take string before "."
        If InStr(DegDec, ".") > 0 Then
            degmin = Integer.Parse(Left(DegDec, InStr(DegDec, ".") - 1))
            minutes = (CDbl(Replace(Replace(DegDec, "°", ""), ".", DecimalSeperator)) - degmin) * 60
        Else
            degmin = Integer.Parse(DegDec)
            minutes = 0
        End If
        'Check if Grad are in the correct interval
        degmin = CheckMaxGrad(degmin, NSEW)

        'Format by axis
        If NSEW = 1 Then
            strdegree = Format(degmin, "00")
        ElseIf NSEW = 2 Then
            strdegree = Format(degmin, "000")
        End If

        Return strdegree & "° " & Replace(Format(minutes, "00.000") & "'", DecimalSeperator, ".")

    End Function
    ''' <summary>
    ''' Converts degrees minutes seconds into minutes decimal
    ''' </summary>
    ''' <param name="DMS">Angle in (NN)NN° MM' SS.SSS". Input both numeric and string</param>
    ''' <param name="NSEW">Norht South East West (NSEW) N=1 S=1 W=2 E=2</param>
    ''' <returns>Angle string in (NN)NN°MM.MMM Minuten Dezimal</returns>
    ''' <remarks></remarks>
    Public Shared Function DMS2MinDec(ByVal DMS As String, ByVal NSEW As Integer) As String
        'Define all variables
        Dim tempmin As Double
        Dim temp As String
        Dim degrees As Integer
        Dim minutes As Integer
        Dim ptemp As Double
        Dim tempgmsave As String = ""
        'Take string before "°"
        degrees = Integer.Parse(Left(DMS, InStr(DMS, "°") - 1))

        'Limit the degrees to the maximum of the axis
        degrees = CheckMaxGrad(degrees, NSEW)

        'Compute the minute value between "°" and any single quote sign
        minutes = Mid(DMS, InStr(DMS, "°") + 1, InStr(DMS, "'") - InStr(DMS, "°") - 1)

        'Get seconds and convert into thousandths of a minute
        ptemp = Mid(Replace(DMS, ".", DecimalSeperator), InStr(DMS, "'") + 1, InStr(DMS, Chr(34)) - InStr(DMS, "'") - 1)
        Try
            ptemp = ptemp * 1000 / 60
        Catch Ex As Exception
            ptemp = 0
        End Try

        tempmin = minutes + CInt(ptemp.ToString) / 1000
        temp = Replace(Format(tempmin, "00.000"), DecimalSeperator, ".")

        'Format by axis
        If NSEW = 1 Then
            tempgmsave = Format(degrees, "00")
        ElseIf NSEW = 2 Then
            tempgmsave = Format(degrees, "000")
        End If
        'Build string and send out
        Dim fstring As String = tempgmsave & "° " & temp & "'"
        Return fstring
    End Function

    ''' <summary>
    ''' Holds both directions of a conversion. Latitude and Longitude are in degrees, and UtmE and
    ''' UtmN are in metres. Methods taking it ByRef update the caller's copy as well.
    ''' </summary>
    Public Structure UTMStruct
        Public Latitude As Double     ' Degrees
        Public Longitude As Double    ' Degrees
        Public UtmE As Double
        Public UtmN As Double
        Public ZoneNumber As Integer
        Public ZoneLetter As String
        Public CentralLongitude As Double
    End Structure
    Public Shared Function WGS84toUTM(ByRef Coordinates As UTMStruct) As UTMStruct

        ' ComputeZone must run first, because LatLonToUtmEN reads ZoneNumber from the struct.
        ' Latitude and Longitude are read in degrees, and the same struct is filled and returned.
        ' Outside the UTM range nothing is projected and the struct comes back as it was.
        If ComputeZone(Coordinates) <> 99 Then LatLonToUtmEN(Coordinates)
        Return Coordinates

    End Function
    ''' <summary>
    ''' Compute the zone from the given coordinates
    ''' </summary>
    ''' <param name="zone">WGS84 coordinates, zone number and letter are set</param>
    ''' <returns>0 on success, 99 if the latitude is outside the UTM range</returns>
    ''' <remarks></remarks>
    Private Shared Function ComputeZone(ByRef zone As UTMStruct) As Integer
        Dim newzoneletter As String
        Dim latt As Double
        Dim lonn As Double
        Dim zn As Integer
        ' Check correct data of lon und lat
        latt = zone.Latitude
        lonn = zone.Longitude
        ' Outside 80° S to 84° N there is no UTM band. The struct is left untouched and 99 is
        ' returned.
        If latt > 84 Or latt < -80 Then
            Return 99
        End If
        ' Normal calculation
        zn = Fix((lonn + 180.0#) / 6.0# + 1)
        ' Norway exception
        If ((latt >= 56.0#) And (latt < 64.0#)) And ((lonn >= 3.0#) And (lonn < 12.0#)) Then
            zn = 32
        End If
        ' Calculate the zoneletter
        newzoneletter = "Z"

        ' Svalbard
        If ((latt >= 72.0#) And (latt < 84.0#)) Then
            If (((lonn >= 0.0#) And (lonn < 9.0#))) Then
                zn = 31
            ElseIf ((lonn >= 9.0#) And (lonn < 21.0#)) Then
                zn = 33
            ElseIf ((lonn >= 21.0#) And (lonn < 33.0#)) Then
                zn = 35
            ElseIf ((lonn >= 33.0#) And (lonn < 42.0#)) Then
                zn = 37
            End If
        End If
        ' Check for the latitude
        If ((latt <= 84.0#) And (latt >= 72.0#)) Then
            newzoneletter = "X"
        ElseIf ((latt < 72.0#) And (latt >= 64.0#)) Then
            newzoneletter = "W"
        ElseIf ((latt < 64.0#) And (latt >= 56.0#)) Then
            newzoneletter = "V"
        ElseIf ((latt < 56.0#) And (latt >= 48.0#)) Then
            newzoneletter = "U"
        ElseIf ((latt < 48.0#) And (latt >= 40.0#)) Then
            newzoneletter = "T"
        ElseIf ((latt < 40.0#) And (latt >= 32.0#)) Then
            newzoneletter = "S"
        ElseIf ((latt < 32.0#) And (latt >= 24.0#)) Then
            newzoneletter = "R"
        ElseIf ((latt < 24.0#) And (latt >= 16.0#)) Then
            newzoneletter = "Q"
        ElseIf ((latt < 16.0#) And (latt >= 8.0#)) Then
            newzoneletter = "P"
        ElseIf ((latt < 8.0#) And (latt >= 0.0#)) Then
            newzoneletter = "N"
        ElseIf ((latt < 0.0#) And (latt >= -8.0#)) Then
            newzoneletter = "M"
        ElseIf ((latt < -8.0#) And (latt >= -16.0#)) Then
            newzoneletter = "L"
        ElseIf ((latt < -16.0#) And (latt >= -24.0#)) Then
            newzoneletter = "K"
        ElseIf ((latt < -24.0#) And (latt >= -32.0#)) Then
            newzoneletter = "J"
        ElseIf ((latt < -32.0#) And (latt >= -40.0#)) Then
            newzoneletter = "H"
        ElseIf ((latt < -40.0#) And (latt >= -48.0#)) Then
            newzoneletter = "G"
        ElseIf ((latt < -48.0#) And (latt >= -56.0#)) Then
            newzoneletter = "F"
        ElseIf ((latt < -56.0#) And (latt >= -64.0#)) Then
            newzoneletter = "E"
        ElseIf ((latt < -64.0#) And (latt >= -72.0#)) Then
            newzoneletter = "D"
        ElseIf ((latt < -72.0#) And (latt >= -80.0#)) Then
            newzoneletter = "C"
        End If
        ' Set the results
        zone.ZoneNumber = zn
        ' Centre of the 6° zone. For zone 32: 31 * 6 - 180 + 3 = 9°.
        zone.CentralLongitude = (zn - 1) * 6 - 180 + 3
        zone.ZoneLetter = newzoneletter
        Return 0
    End Function
    Private Function ModLatitude(ByVal lat As Double) As Double
        ModLatitude = Modulus(lat + (Math.PI / 2), Math.PI) - (Math.PI / 2)
    End Function
    Private Function ModLongitude(ByVal lon As Double) As Double
        ModLongitude = Modulus(lon + Math.PI, 2 * Math.PI) - Math.PI
    End Function
    Private Shared Function DegToRad(ByVal angle As Double) As Double
        DegToRad = (angle * Math.PI / 180.0)
    End Function
    Private Shared Function RadToDeg(ByVal angle As Double) As Double
        RadToDeg = ((angle) / Math.PI * 180.0)
    End Function
    Private Function Modulus(ByVal x As Double, ByVal y As Double) As Double
        Modulus = x - y * Int(x / y)
    End Function
    Private Shared Function LatLonToUtmEN(ByRef myUTMStruct As UTMStruct) As UTMStruct
        Dim q1 As Double
        Dim q2 As Double
        Dim q3 As Double
        Dim q4 As Double
        Dim q5 As Double
        Dim cm1 As Double
        Dim ZoneNumber As Integer
        Dim e1Squared As Double
        Dim eta2 As Double
        Dim rho As Double
        Dim lambdazero As Double
        Dim p3 As Double
        Dim p1 As Double
        Dim p2 As Double
        Dim coefN4 As Double
        Dim coefE5 As Double
        Dim coefN6 As Double
        Dim coefE7 As Double
        Dim coefN8 As Double
        Dim phi As Double
        Dim lambda As Double
        Dim phirad As Double
        Dim lambdarad As Double
        phi = myUTMStruct.Latitude
        phirad = DegToRad(phi)
        lambda = myUTMStruct.Longitude
        lambdarad = DegToRad(lambda)
        ZoneNumber = myUTMStruct.ZoneNumber
        ' Same central meridian as ComputeZone and UTMCM. Zone 32 gives -183 + 192 = 9°.
        lambdazero = DegToRad(-183 + (ZoneNumber * 6))
        ' Convert to local Variable names used in paper
        p1 = phirad
        p2 = lambdarad
        p3 = lambdazero
        e1Squared = 6.739496819936062E-03  ' e * e / (1 - e * e)
        eta2 = e1Squared * Math.Cos(p1) ^ 2
        rho = 40680631590769 / (6356752.314 * Math.Sqrt(1 + eta2))
        cm1 = p3  ' Value of central meridian of zone
        q1 = Math.Tan(p1)
        q2 = q1 ^ 2
        q3 = q2 ^ 3 - q1 ^ 6
        q4 = p2 - cm1
        q5 = 1 - q2 + eta2
        coefN4 = 5 - q2 + 9 * eta2 + 4 * (eta2 * eta2)
        coefE5 = 5 - 18 * q2 + q2 * q2 + 14 * eta2 - 58 * q2 * eta2
        coefN6 = 61 - 58 * q2 + q2 * q2 + 270 * eta2 - 330 * q2 * eta2
        coefE7 = 61 - 479 * q2 + 179 * (q2 * q2) - q2 * q2 * q2
        coefN8 = 1385 - 3111 * q2 + 543 * (q2 * q2) - q2 * q2 * q2
        myUTMStruct.UtmE = rho * Math.Cos(p1) * q4 + _
                  (rho / 6) * Math.Cos(p1) ^ 3 * q5 * q4 ^ 3 + _
                  (rho / 120) * Math.Cos(p1) ^ 5 * coefE5 * q4 ^ 5 + _
                  (rho / 5040) * Math.Cos(p1) ^ 7 * coefE7 * q4 ^ 7
        myUTMStruct.UtmN = Double.Parse(ArcLength(p1) + (q1 / 2) * rho * Math.Cos(p1) ^ 2 * q4 ^ 2 + _
                                           (q1 / 24) * rho * Math.Cos(p1) ^ 4 * coefN4 * q4 ^ 4 + _
                                           (q1 / 720) * rho * Math.Cos(p1) ^ 6 * coefN6 * q4 ^ 6 + _
                                           (q1 / 40320) * rho * Math.Cos(p1) ^ 8 * coefN8 * q4 ^ 8)
        ' UTM scale factor 0.9996 and 500,000 m false easting.
        myUTMStruct.UtmE = myUTMStruct.UtmE * 0.9996 + 500000.0
        myUTMStruct.UtmN = myUTMStruct.UtmN * 0.9996
        ' ArcLength is negative south of the equator, so southern points get the 10,000,000 m
        ' false northing.
        If myUTMStruct.UtmN < 0.0 Then
            myUTMStruct.UtmN = myUTMStruct.UtmN + 10000000.0 ' 10000 km = 1E7 m
        End If
        Return myUTMStruct
    End Function
    ''' <summary>
    ''' Meridian arc length in metres from the equator to Phi, which is given in radians. It is
    ''' negative for southern latitudes.
    ''' </summary>
    Private Shared Function ArcLength(ByVal Phi As Double)
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim E As Double
        Dim esquared As Double
        ' Calculate the arch length

        esquared = 0.0016792204056685965
        A = 6367444.657 * (1 + esquared ^ 2 / 4 + esquared ^ 4 / 64)
        B = (-3 * esquared / 2) + (9 * esquared ^ 3 / 16) + (-3 * esquared ^ 5 / 32)
        C = (15 * esquared ^ 2 / 16) + (-15 * esquared ^ 4 / 32)
        D = (-35 * esquared ^ 3 / 48) + (105 * esquared ^ 5 / 256)
        E = (315 * esquared ^ 4 / 512)
        Return A * (Phi + B * Math.Sin(2 * Phi) + C * Math.Sin(4 * Phi) + D * Math.Sin(6 * Phi) + _
              E * Math.Sin(8 * Phi))
    End Function
    ''' <summary>
    ''' Needs UtmE, UtmN, ZoneNumber and ZoneLetter. Latitude and Longitude are overwritten.
    ''' </summary>
    Public Shared Function UTMtoWGS84(ByRef Coordinates As UTMStruct) As UTMStruct
        UTMToLatLon(Coordinates)
        Return Coordinates
    End Function

    Public Shared Function IsUTMZone(ByVal zone As Integer) As Boolean
        If zone < 1 Or zone > 60 Then
            Return False
        End If
        Return True
    End Function

    Private Shared Function UTMToLatLon(ByRef myUTMStruct As UTMStruct) As UTMStruct

        'First define the used variables
        Dim cm As Double
        Dim easting As Double
        Dim northing As Double
        Dim zone As Double
        Dim zoneletter As String
        easting = myUTMStruct.UtmE
        northing = myUTMStruct.UtmN
        zone = myUTMStruct.ZoneNumber
        zoneletter = myUTMStruct.ZoneLetter
        ' remove 500,000 meter offset for longitude
        easting = easting - 500000.0
        ' The false easting was added after scaling in LatLonToUtmEN, so it has to come off before
        ' dividing by 0.9996.
        easting = easting / 0.9996

        ' Letters C through M compare below "N" and are the southern bands. They get the
        ' 10,000,000 m northing offset removed before the scale is divided out.
        If zoneletter < "N" Then
            ' remove 10,000,000 meter offset used for southern hemisphere
            northing = northing - 10000000.0
        End If
        ' remove the scale factor
        northing = northing / 0.9996
        ' Get central meridian of zone
        cm = UTMCM(zone)
        ' transform
        MapXYToLatLon(easting, northing, cm)
        ' MapXYToLatLon hands its results back through the ByRef arguments, so easting now holds
        ' the latitude and northing the longitude, both in radians.
        myUTMStruct.Latitude = RadToDeg(easting)
        myUTMStruct.Longitude = RadToDeg(northing)
        Return myUTMStruct
    End Function
    ''' <summary>
    ''' Inverse transverse Mercator series. X and Y must already have the false offsets and the
    ''' 0.9996 scale removed, and Lambda0 is in radians. On return X holds the latitude and Y the
    ''' longitude, in radians.
    ''' </summary>
    Private Shared Function MapXYToLatLon(ByRef X As Double, ByRef Y As Double, ByVal Lambda0 As Double) As String
        Dim a As Double
        Dim b As Double
        Dim c As Double
        Dim d As Double
        Dim e As Double
        Dim g As Double
        Dim h As Double
        Dim k As Double
        Dim n As Double
        Dim cosLat1 As Double
        Dim Lat1 As Double
        a = 6378137.0
        b = 6356752.314
        k = 0.00669437999013
        Dim A0 As Double
        Dim B0 As Double
        Dim C0 As Double
        Dim D0 As Double
        Dim M0 As Double
        Dim NU0 As Double
        Dim P2 As Double
        Dim S0 As Double
        Dim VII0 As Double
        Dim VIII0 As Double
        Dim VIIII0 As Double
        Dim k0 As Double
        k0 = 0.9996
        ' Get Latitude

        Lat1 = FootpointLatitude(Y)
        ' Compute r at the footpoint latitude
        c = ((a ^ 2 - b ^ 2) / b ^ 2)  ' second eccentricity squared
        cosLat1 = Math.Cos(Lat1)
        g = c * cosLat1 ^ 2
        d = (a ^ 2 / (b * Math.Sqrt(1 + g)))
        e = d
        ' Do even terms

        h = Math.Tan(Lat1)
        ' From here on, k and n hold tan² and tan⁴ of the footpoint latitude. The ellipsoid
        ' constant that was assigned to k earlier is not read after this point.
        k = h * h
        n = k * k
        ' calculate x and y
        A0 = (1.0 / (e * cosLat1)) ' x1 in gpsy formulas
        ' e steps through the powers of d. A0 uses d, B0 d², C0 d³, and so on up to S0 with d⁸.
        ' Moving or dropping one of these steps shifts every later coefficient to the wrong power.
        e *= d   ' next power of the radius
        B0 = (h / (2 * e))
        e *= d  ' next power of the radius
        C0 = (1.0 / (6 * e * cosLat1))
        e *= d  ' next power of the radius
        D0 = (h / (24 * e))
        e *= d  ' next power of the radius
        M0 = (1.0 / (120 * e * cosLat1))
        e *= d  ' next power of the radius
        NU0 = (h / (720 * e))
        e *= d  ' next power of the radius
        P2 = (1.0 / (5040 * e * cosLat1))
        e *= d  ' next power of the radius
        S0 = (h / (40320 * e))
        ' resolve x und y
        VII0 = (-1 - g)
        VIII0 = (-1 - 2 * k - g)
        VIIII0 = (5 + 3 * k + 6 * g - 6 * k * g - 3 * (g * g) - 9 * k * (g * g))
        Dim Q0 As Double = (5 + 28 * k + 24 * n + 6 * g + 8 * k * g)
        Dim R0 As Double = (-61 - 90 * k - 45 * n - 107 * g + 162 * k * g)
        Dim T0 As Double = (-61 - 662 * k - 1320 * n - 720 * (n * k))
        Dim U0 As Double = (1385 + 3633 * k + 4095 * n + 1575 * (n * k))
        Lat1 = (Lat1 + B0 * VII0 * (X * X) + D0 * VIIII0 * Math.Pow(X, 4.0) + NU0 * R0 * Math.Pow(X, 6.0) + S0 * U0 * Math.Pow(X, 8.0))
        Y = (Lambda0 + A0 * X + C0 * VIII0 * Math.Pow(X, 3.0) + M0 * Q0 * Math.Pow(X, 5.0) + P2 * T0 * Math.Pow(X, 7.0))
        X = (Lat1)
        Return MapXYToLatLon
    End Function

    ''' <summary>
    ''' Y is the unscaled northing in metres. It is divided by the mean meridian radius auxb, and
    ''' the sine series turns the resulting angle into the footpoint latitude in radians.
    ''' </summary>
    Private Shared Function FootpointLatitude(ByVal Y As Double) As Double
        Dim a As Double, b As Double, k As Double, ko As Double
        a = 6378137.0
        b = 6356752.314
        k = 0.00669437999013
        ko = 0.9996 ' scale factor

        Dim auxa As Double, auxb As Double, auxgrad As Double
        Dim bb0 As Double, bb2 As Double, bb4 As Double, bb6 As Double
        ' Compute the footpoint latitude
        auxa = (a - b) / (a + b)
        auxb = (a + b) / 2 * (1 + auxa ^ 2 / 4 + auxa ^ 4 / 64)
        auxgrad = Y / auxb
        'Compute the coefficients of the series
        bb0 = (3 * auxa) / 2 + (-27 * auxa ^ 3) / 32 + (269 * auxa ^ 5) / 512
        bb2 = (21 * auxa ^ 2) / 16 + (-55 * auxa ^ 4) / 32
        bb4 = (151 * auxa ^ 3) / 96 + (-417 * auxa ^ 5) / 128
        bb6 = (1097 * auxa ^ 4) / 512
        Dim aux As Double
        aux = auxgrad + bb0 * Math.Sin(2 * auxgrad) + bb2 * Math.Sin(4 * auxgrad) + _
            bb4 * Math.Sin(6 * auxgrad) + bb6 * Math.Sin(8 * auxgrad)
        Return aux

    End Function
    'Compute central meridian 
    Private Shared Function UTMCM(ByVal zone As Integer) As Double
        UTMCM = DegToRad(-183.0 + zone * 6.0)
    End Function
    Private Function Square(ByVal x As Double) As Double
        Square = x * x
    End Function
    ''' <summary>
    ''' Caps at 90 for NSEW 1 and 180 for NSEW 2. Negative values and any other NSEW pass through
    ''' unchanged. A non-numeric Grad throws on conversion.
    ''' </summary>
    Private Shared Function CheckMaxGrad(ByVal Grad As String, ByVal NSEW As Integer) As String
        Dim gradValue As Integer

        gradValue = Grad
        If NSEW = 1 Then
            If gradValue > 90 Then
                Return "90"
            Else
                Return Grad
            End If
        ElseIf NSEW = 2 Then
            If gradValue > 180 Then
                Return "180"
            Else
                Return Grad
            End If
        End If
        Return Grad
    End Function
    ''' <summary>
    ''' Check if minutes or seconds exceed 60
    ''' </summary>
    ''' <param name="MinSec">Check an angle in (NN)NN°MM' SS.SSS Minuten or Sekunden Dezimal.</param>
    ''' <returns>angle</returns>
    ''' <remarks></remarks>
    Private Shared Function CheckMaxMinSec(ByVal MinSec As String) As String
        ' The cap keeps minutes and seconds below 60.
        Dim minSecValue As Double

        minSecValue = MinSec
        If minSecValue > 59.9999999999999 Then
            Return Replace("59.9999999999999", ".", DecimalSeperator)
        Else
            Return MinSec
        End If

    End Function
    ''' <summary>
    ''' Get the decimal seperator from the system
    ''' </summary>
    ''' <returns>Decimal Seperator as String</returns>
    ''' <remarks></remarks>
    Private Shared Function DecimalSeperator() As String
        Dim separator As String
        ' Read on every call, so a culture change takes effect immediately.
        separator = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Return separator
    End Function

End Class
End Namespace
