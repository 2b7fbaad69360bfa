Namespace Coordinates
Public Class Calculations
    Public Structure Coordinate
        Public Latitude As Double
        Public Longitude As Double
        Public DistanceAB As Double
        Public DistanceAC As Double
        Public DistanceBC As Double
        Public GradAB As Double
        Public ErrorVector As Double
    End Structure

    ''' <summary>
    ''' Eight 45° sectors centred on the compass points. A boundary value goes to the lower sector,
    ''' so 22.5 gives "N". Anything below 0 or above 360 gives "?".
    ''' </summary>
    Public Shared Function Grad2Bearing(ByVal Grad As Double) As String
        If Grad >= 0 And Grad <= 22.5 Then
            Return "N"
        ElseIf Grad > 22.5 And Grad <= 67.5 Then
            Return "NE"
        ElseIf Grad > 67.5 And Grad <= 112.5 Then
            Return "E"
        ElseIf Grad > 112.5 And Grad <= 157.5 Then
            Return "SE"
        ElseIf Grad > 157.5 And Grad <= 202.5 Then
            Return "S"
        ElseIf Grad > 202.5 And Grad <= 247.5 Then
            Return "SW"
        ElseIf Grad > 247.5 And Grad <= 292.5 Then
            Return "W"
        ElseIf Grad > 292.5 And Grad <= 337.5 Then
            Return "NW"
        ElseIf Grad > 337.5 And Grad <= 360 Then
            Return "N"
        End If
        Return "?"
    End Function
    ''' <summary>
    ''' Compute New coordinates from start coordinates, a angle and a distance
    ''' </summary>
    ''' <param name="Latitude">Latitude of start point</param>
    ''' <param name="Longitude">Longitude of start point</param>
    ''' <param name="Angle">Angle in (N)NN.NNNNN° Degree Decimals</param>
    ''' <param name="Distance">Distance in m</param>
    ''' <returns>Latitude and Longitude of the new point</returns>
    ''' <remarks></remarks>
    Public Shared Function CalculateBearing(ByVal Latitude As Double, ByVal Longitude As Double, ByVal Angle As Double, ByVal Distance As Double) As Coordinate
        Const distancefactor As Double = 0.000157067 'Factor for conversion of kilometres into rad
        Dim StandpunktLatR As Double = Latitude / 180.0 * Math.PI  'Conversion from degree(+N-S) into Rad() (to Radiant)
        ' Longitude is negated so that west is positive inside the formulas. It is negated back at
        ' the end.
        Dim StandpunktLonR As Double = Longitude * -1 / 180.0 * Math.PI 'Conversion from degree(-W-E) into Rad() (to Radiant)
        Dim AngleR As Double = Angle / 180.0 * Math.PI 'Conversion from degree into rad
        ' Distance arrives in metres. For example, 10,000 m is 10 km * 0.000157067, or about
        ' 0.00157 rad.
        Dim DistanceR As Double = Distance / 1000 * distancefactor 'calculates distance in rad

        Dim ZielLatR, ZielLonR, ZielLat, ZielLon As Double
        ' Great-circle destination from the start point, the initial bearing and the angular
        ' distance.
        ZielLatR = Math.Asin(Math.Sin(StandpunktLatR) * Math.Cos(DistanceR) + Math.Cos(StandpunktLatR) * Math.Sin(DistanceR) * Math.Cos(AngleR))
        ZielLonR = Math.Atan2(Math.Sin(AngleR) * Math.Sin(DistanceR) * Math.Cos(StandpunktLatR), Math.Cos(DistanceR) - Math.Sin(StandpunktLatR) * Math.Sin(ZielLatR))
        ZielLonR = Modlon(StandpunktLonR - ZielLonR)
        ZielLat = ZielLatR * 180 / Math.PI
        ZielLon = ZielLonR * -1 * 180 / Math.PI
        Dim result As New Coordinate
        result.Latitude = ZielLat
        result.Longitude = ZielLon
        Return result
    End Function
    ''' <summary>
    ''' Modulus operator : Takes the absolute value in degrees or radiant
    ''' </summary>
    ''' <param name="Y"></param>
    ''' <param name="X"></param>
    ''' <returns>Value</returns>
    ''' <remarks></remarks>
    Private Shared Function md(ByVal Y As Double, ByVal X As Double) As Double
        ' Int floors, so the result takes the sign of X, unlike Mod. For example, md(-0.5, 2) =
        ' -0.5 - 2 * (-1) = 1.5.
        md = Y - X * Int(Y / X)
    End Function

    ''' <summary>
    ''' Reducer: Reduces a given longituide (radiant) value to the interval LO- pm 180
    ''' </summary>
    ''' <param name="Lon"></param>
    ''' <returns>Reduced value</returns>
    ''' <remarks></remarks>
    Private Shared Function Modlon(ByVal Lon As Double)
        ' Wraps a longitude in radians into [-π, π).
        Modlon = md(Lon + Math.PI, 2 * Math.PI) - Math.PI
    End Function
    ''' <summary>
    ''' Returns the intersection based on two given coordinates and two bearings
    ''' </summary>
    ''' <param name="LatitudeA">Latitude A in (NN)NN.NNNNN° Degree Decimals</param>
    ''' <param name="LongitudeA">Longitude A in (NN)NN.NNNNN° Degree Decimals</param>
    ''' <param name="LatitudeB">Latitude B in (NN)NN.NNNNN° Degree Decimals</param>
    ''' <param name="LongitudeB">Longitude B in (NN)NN.NNNNN° Degree Decimals</param>
    ''' <param name="GradAC">Grad A zu C in (NN)NN.NNNNN° Degree Decimals</param>
    ''' <param name="GradBC">Grad B zu C in (NN)NN.NNNNN° Degree Decimals</param>
    ''' <returns>Position Latitude and Longitude in Degree and Angles and Distances from outer points to intersection / target in m</returns>
    ''' <remarks></remarks>
    Public Shared Function CalculateIntersection(ByVal LatitudeA As Double, ByVal LongitudeA As Double, ByVal LatitudeB As Double, ByVal LongitudeB As Double, Optional ByVal GradAC As Double = 0, Optional ByVal GradBC As Double = 0, Optional ByVal DistanceAngle As Boolean = False) As Coordinate
        Dim ACAngle As Double ' Angle at point A in °
        Dim BCAngle As Double ' Angle at point B in °
        Dim ACAngleRad As Double ' Angle at point A in rad
        Dim BCAngleRad As Double ' Angle at point B in rad
        Dim BAngleRad As Double ' Bearing from A to B in rad
        Dim ACBAngleRad As Double ' Angle at point C in rad
        Dim ACBAngle As Double ' Angle at point C in °
        Dim LatitudeCRad As Double ' Intersection Latitude seen from A in rad
        Dim LatitudeC As Double ' Intersection Latitude seen from A
        Dim LatitudeCBRad As Double ' Intersection Latitude seen from B in rad
        Dim LatitudeCB As Double ' Intersection Latitude seen from B
        Dim BAngle As Double ' Bearing from A to B in °
        Dim ABRad As Double ' Distance AB in rad
        Dim AB As Double ' Distance AB in m
        Dim BCRad As Double ' Distance BC in rad
        Dim ACRad As Double ' Distance AC in rad
        Dim BC As Double ' Distance BC in m
        Dim AC As Double ' Distance AC in m
        Dim LongitudeCRad As Double
        Dim LongitudeC As Double ' Intersection Longitude seen from A
        Dim LongitudeCB As Double ' Intersection Longitude seen from B
        Dim GradZielACrad As Double
        Dim GradZielBCrad As Double
        Dim aaError As Coordinate
        Dim ErrorVectorTemp As Double

        ' Take the angles off the ACB triangle
        Dim LatitudeARad As Double = LatitudeA / 180.0 * Math.PI
        Dim LongitudeARad As Double = LongitudeA / 180.0 * Math.PI
        Dim LatitudeBRad As Double = LatitudeB / 180.0 * Math.PI
        Dim LongitudeBRad As Double = LongitudeB / 180.0 * Math.PI
        If DistanceAngle = False Then
            GradZielACrad = GradAC / 180.0 * Math.PI
            GradZielBCrad = GradBC / 180.0 * Math.PI
        End If
        ' long calculation for AB distance using sphere equation
        ABRad = Math.Acos(Math.Sin(LatitudeARad) * Math.Sin(LatitudeBRad) + _
                          Math.Cos(LatitudeARad) * Math.Cos(LatitudeBRad) * Math.Cos(LongitudeARad - LongitudeBRad))
        ' Radians times 180 * 60 / π give arc minutes, and each arc minute is counted as 1855.32
        ' m. For example, ABRad = π / 10800 gives about 1855 m.
        AB = ABRad * 1000 * 1.8553248465545595 * 180 * 60 / Math.PI
        ' bearing from point A to point B
        ' Acos only yields 0 to π. When B lies west of A the bearing is mirrored to 2π minus that
        ' angle, so due north comes out as 360°, not 0. If A and B coincide, ABRad is 0 and the
        ' division gives NaN.
        If Math.Sin(LongitudeBRad - LongitudeARad) > 0 Then
            BAngleRad = Math.Acos((Math.Sin(LatitudeBRad) - Math.Sin(LatitudeARad) * Math.Cos(ABRad)) / (Math.Cos(LatitudeARad) * Math.Sin(ABRad)))
        Else
            BAngleRad = 2 * Math.PI - Math.Acos((Math.Sin(LatitudeBRad) - Math.Sin(LatitudeARad) * Math.Cos(ABRad)) / (Math.Cos(LatitudeARad) * Math.Sin(ABRad)))
        End If
        BAngle = BAngleRad * 180 / Math.PI

        If DistanceAngle = False Then
            ' angle at point A between AB and AC
            If GradAC > BAngle Then
                If GradAC - BAngle > 180 Then
                    ACAngle = BAngle + 360 - GradAC
                Else
                    ACAngle = GradAC - BAngle
                End If
            Else
                If BAngle - GradAC > 180 Then
                    ACAngle = GradAC + 360 - BAngle
                Else
                    ACAngle = BAngle - GradAC
                End If
            End If
            ACAngleRad = ACAngle / 180 * Math.PI
            ' angle at point B between BA and BC
            If GradBC > (BAngle + 180) Mod 360 Then
                If GradBC - (BAngle + 180) Mod 360 > 180 Then
                    BCAngle = (BAngle + 180) Mod 360 + 360 - GradBC
                Else
                    BCAngle = GradBC - (BAngle + 180) Mod 360
                End If
            Else
                If (BAngle + 180) Mod 360 - GradBC > 180 Then
                    BCAngle = GradBC + 360 - (BAngle + 180) Mod 360
                Else
                    BCAngle = (BAngle + 180) Mod 360 - GradBC
                End If
            End If
            BCAngleRad = BCAngle / 180 * Math.PI

            ' Angle at point C of triangle ACB
            ACBAngleRad = Math.Acos(-Math.Cos(ACAngleRad) * Math.Cos(BCAngleRad) + Math.Sin(ACAngleRad) * Math.Sin(BCAngleRad) * Math.Cos(ABRad))
            ACBAngle = ACBAngleRad * 180 / Math.PI

            ' calculate the side distances of the triangle
            ACRad = Math.Asin(Math.Sin(ABRad) * Math.Sin(BCAngleRad) / Math.Sin(ACBAngleRad))
            AC = ACRad * 1000 * 1.8553248465545595 * 180 * 60 / Math.PI
            BCRad = Math.Asin(Math.Sin(ABRad) * Math.Sin(ACAngleRad) / Math.Sin(ACBAngleRad))
            BC = BCRad * 1000 * 1.8553248465545595 * 180 * 60 / Math.PI

            ' Conduct cross triangle calculation to get latitude and longitude
            ' of point C given L which is the angle for AC or BC

            ' First get the latitude seen from point A
            LatitudeCRad = Math.Asin(Math.Cos(LatitudeARad) * Math.Sin(ACRad) * (Math.Cos(GradZielACrad) + Math.Tan(LatitudeARad) / Math.Tan(ACRad)))
            LatitudeC = LatitudeCRad * 180 / Math.PI
            ' then get the longitude from point A
            If GradAC > 180 Then
                LongitudeCRad = LongitudeARad - Math.Acos((Math.Cos(ACRad) - Math.Sin(LatitudeARad) * Math.Sin(LatitudeCRad)) / Math.Cos(LatitudeARad) / Math.Cos(LatitudeCRad))
            Else
                LongitudeCRad = LongitudeARad + Math.Acos((Math.Cos(ACRad) - Math.Sin(LatitudeARad) * Math.Sin(LatitudeCRad)) / Math.Cos(LatitudeARad) / Math.Cos(LatitudeCRad))
            End If
            LongitudeC = LongitudeCRad * 180 / Math.PI
            ' Then get the latitude seen from point B
            LatitudeCBRad = Math.Asin(Math.Cos(LatitudeBRad) * Math.Sin(BCRad) * (Math.Cos(GradZielBCrad) + Math.Tan(LatitudeBRad) / Math.Tan(BCRad)))
            LatitudeCB = LatitudeCBRad * 180 / Math.PI
            ' then get the longitude from point B
            If GradBC > 180 Then
                LongitudeCRad = LongitudeBRad - Math.Acos((Math.Cos(BCRad) - Math.Sin(LatitudeBRad) * Math.Sin(LatitudeCBRad)) / Math.Cos(LatitudeBRad) / Math.Cos(LatitudeCBRad))
            Else
                LongitudeCRad = LongitudeBRad + Math.Acos((Math.Cos(BCRad) - Math.Sin(LatitudeBRad) * Math.Sin(LatitudeCBRad)) / Math.Cos(LatitudeBRad) / Math.Cos(LatitudeCBRad))
            End If
            LongitudeCB = LongitudeCRad * 180 / Math.PI

            ' The error vector is the distance between the point found from A
            ' and the point found from B
            If DistanceAngle = False Then
                ' This call measures the gap between the estimate from A and the estimate from B.
                ' DistanceAngle True skips the triangle and the recursion, so the nesting is one
                ' level deep.
                aaError = CalculateIntersection(LatitudeC, LongitudeC, LatitudeCB, LongitudeCB, 0, 0, True)

                ' Get the error vector distance
                ErrorVectorTemp = aaError.DistanceAB
            End If
        End If
        ' The position comes from the A solution only. In DistanceAngle mode only DistanceAB and
        ' GradAB are filled, and the other fields stay 0.
        If DistanceAngle = False Then
            CalculateIntersection.Latitude = LatitudeC   'Latitude in ° Dezimal
            CalculateIntersection.Longitude = LongitudeC ', Longitude ° Dezimal
            CalculateIntersection.DistanceAC = AC 'Distance AC in m
            CalculateIntersection.DistanceBC = BC 'Distance BC in m
            CalculateIntersection.ErrorVector = Math.Round(ErrorVectorTemp, 10) 'ErrorVector in m
        ElseIf DistanceAngle = True Then
            CalculateIntersection.DistanceAB = AB 'Distance AB in m
            CalculateIntersection.GradAB = BAngle 'Grad AB in °
        End If
    End Function
End Class
End Namespace
