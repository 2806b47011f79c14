''' <summary>
''' Converts projected grid coordinates between WGS 1984/ITRF 2005 and ARC 1960, turns them into
''' latitude and longitude, and can also start from latitude and longitude. transform stores the
''' inputs and the false northing in fields, picks the grid shift direction from the source name,
''' then calls calculateLatLong, which reads only the WGS grid fields. geographic first projects a
''' point to UTM with geogNorthing and geogEasting, which leave the zone's central meridian in a
''' field, and then feeds the result back through transform. Results come back through public
''' fields. Each conversion routine uses On Error Resume Next, so a failing statement is skipped and
''' fields may keep earlier values.
''' </summary>
Public Class Transformation


    Private Const A = 6378137                    'semi_major axis
    Private Const B = 6356752.31424518           'semi_minor_axis
    Private Const ECCENTRICITY = 0.0818191908426203
    Private Const SECOND_ECCENTRICITY = 0.0820944379496945
    Private Const E_SQUARED = 0.00673949674227624
    Private Const POLAR_RADIUS = 6399593.62576
    Private Const C = 6366197.724
    Private Const CENTRAL_MERIDIAN = 33

    Private Const PI = 3.14159265358979
    Private Const SCALE_FACTOR = 0.9996

    'UTM factor
    Private Const UTM_FACTOR = 0.999996063120575
    Private Const FALSE_EASTING = 500000
    Private Const SOUTH_HEMISPHERE = 10000000
    Private Const NORTH_HEMISPHERE = 0

    'ARC 1960 Modified to ITRF Constants
    Private Const NORTH_BASE_POINT = 5000
    Private Const DELTA_N = 301.88
    Private Const DELTA_E = 80.11

    'Geog. 2 UTM
    Private eccentricitySquared As Double
    Private utmZone As Integer
    Private UTMFalseNorthing As Double
    Private hemisphere As Integer
    ''' <summary>
    ''' Forward projection terms, overwritten by every geogEasting or geogNorthing call. geographic
    ''' reads CentralMeridian after those calls return.
    ''' </summary>
    Private CentralMeridian As Double
    Private N As Double
    Private T As Double
    Private CC As Double
    Private AA As Double
    Private M As Double

    Dim UTMEasting As Double
    Dim UTMNorthing As Double


    'Northing easting
    Dim northing As Double
    Dim easting As Double

    ''' <summary>
    ''' Set by transform before any private conversion runs: 0 for "NORTH", 10,000,000 otherwise.
    ''' Each formula subtracts it so that it works on distance from the equator.
    ''' </summary>
    Dim falseNorth As Double


    Public ARCNorthing As Double
    Public ARCEasting As Double
    ''' <summary>
    ''' Intermediate terms of calculateLatLong, kept as fields and overwritten on each call.
    ''' </summary>
    Dim fi As Double
    Dim ni As Double
    Dim a0 As Double
    Dim zeta As Double
    Dim xi As Double
    Dim senH As Double
    Dim a1 As Double
    Dim a2 As Double
    Dim j2 As Double
    Dim j4 As Double
    Dim j6 As Double
    Dim bfi As Double
    Dim b0 As Double
    Dim eta As Double
    Dim deltaLambda As Double
    Dim tau As Double
    Dim enRad As Double


    Private Const ALPHA = 0.00505462255670718
    Private Const BETA = 0.0000425820153179551
    Private Const GAMMA = 0.000000167405789550367


    ''' <summary>
    ''' Output fields, filled by transform and geographic.
    ''' </summary>
    Public ITRFNorthing As Double
    Public ITRFEasting As Double
    Public WGSNorthing As Double
    Public WGSEasting As Double
    Public latitude As Double
    Public longitude As Double
    Private Const FALSE_EAST = 500000


    Sub New()
    End Sub

    Public Sub transform(ByVal inputNorthing As Double, ByVal inputEasting As Double, ByVal inputHemisphere As String, ByVal fromCRS As String)

        'Define Northing
        On Error Resume Next
        If Not (IsNumeric(inputNorthing) = True) Or Not (IsNumeric(inputEasting) = True) Then
            northing = 0
            easting = 0
        Else
            northing = inputNorthing
            easting = inputEasting
        End If

        'Define False Northing
        'False Northing or Base Points
        falseNorth = 0
        ' Any hemisphere string other than exactly "NORTH", including lowercase or empty, selects
        ' the southern false northing.
        If inputHemisphere = "NORTH" Then
            falseNorth = NORTH_HEMISPHERE
        Else
            falseNorth = SOUTH_HEMISPHERE
        End If


        ' WGS 1984 and ITRF 2005 are handled as the same grid. A name that matches no case runs no
        ' conversion and leaves every public output unchanged.
        Select Case fromCRS
            Case "WGS 1984"
                transformFromWGS()
                calculateLatLong()
                Exit Sub
            Case "ITRF 2005"
                transformFromWGS()
                calculateLatLong()
                Exit Sub
            ' ARC must run first because calculateLatLong reads WGSNorthing and WGSEasting.
            Case "ARC 1960"
                transformFromARC()
                calculateLatLong()

                Exit Sub
        End Select

    End Sub

    Private Sub calculateLatLong()
        On Error Resume Next

        ' First latitude estimate in radians: the distance from the equator divided by a fixed
        ' length. ni is the scaled radius of curvature at that latitude, used to turn easting and
        ' northing residuals into angles.
        fi = (WGSNorthing - falseNorth) / 6363651.2449104
        ni = POLAR_RADIUS / Math.Pow(1 + E_SQUARED * Math.Pow(Math.Cos(fi), 2), 0.5) * SCALE_FACTOR
        a0 = (WGSEasting - FALSE_EASTING) / ni
        zeta = E_SQUARED * Math.Pow(a0, 2) / 2 * Math.Pow(Math.Cos(fi), 2)
        xi = a0 * (1 - zeta / 3)
        ' senH is the hyperbolic sine of xi, written out with Math.Exp.
        senH = (Math.Exp(xi) - Math.Exp(-xi)) / 2
        a1 = Math.Sin(2 * fi)
        a2 = a1 * Math.Pow(Math.Cos(fi), 2)
        j2 = fi + (a1 / 2)
        j4 = (3 * j2 + a2) / 4
        j6 = (5 * j4 + a2 * Math.Pow(Math.Cos(fi), 2)) / 3
        ' bfi is the meridian arc length at fi, taken from the ALPHA, BETA and GAMMA series. b0
        ' turns the northing still left over into an angle.
        bfi = 6397033.788309696 * (fi - ALPHA * j2 + BETA * j4 - GAMMA * j6)
        b0 = (WGSNorthing - falseNorth - bfi) / ni
        eta = b0 * (1 - zeta) + fi
        ' deltaLambda is the longitude offset from the central meridian and enRad is the final
        ' latitude, both in radians. The last two lines convert them to degrees.
        deltaLambda = Math.Atan(senH / Math.Cos(eta))
        tau = Math.Atan(Math.Cos(deltaLambda) * Math.Tan(eta))
        enRad = fi + (1 + E_SQUARED * Math.Pow(Math.Cos(fi), 2) - 0.01010924511341436 * Math.Sin(fi) * Math.Cos(fi) * (tau - fi)) * (tau - fi)

        ' The zone is fixed at meridian 33 (CENTRAL_MERIDIAN); geographic moves the longitude to
        ' the zone its grid values came from.
        longitude = (deltaLambda / PI * 180) + CENTRAL_MERIDIAN
        latitude = (enRad / PI * 180)
    End Sub

    Private Sub transformFromARC()
        'Calculate ITRF coordinates
        On Error Resume Next

        ' Example in the southern hemisphere, with northing 9,900,000 and easting 500,000:
        ' northing - falseNorth = -100,000, which divided by UTM_FACTOR gives about -100,000.39.
        ' The squared term is (0 - 1e10) / 2.5e11 = -0.04, so WGSNorthing = 10,000,000 -
        ' 100,000.39 - 301.88 + 0.04 ≈ 9,899,697.77. The whole easting is divided by UTM_FACTOR
        ' (≈500,001.97) and shifted by 80.11 to ≈500,082.08.
        WGSNorthing = falseNorth + ((northing - falseNorth) / UTM_FACTOR) - DELTA_N - ((Math.Pow((easting - FALSE_EASTING), 2) - Math.Pow((northing - falseNorth), 2)) / 250000000000)

        'Calculate ITRF coordinates
        WGSEasting = easting / UTM_FACTOR + DELTA_E + ((northing - falseNorth) * (easting - FALSE_EASTING)) / 125000000000

        ARCNorthing = northing
        ARCEasting = easting

        ' The ITRF output equals the WGS output.
        ITRFNorthing = WGSNorthing
        ITRFEasting = WGSEasting
    End Sub
    Private Sub transformFromWGS()
        'Calculate ITRF coordinates
        On Error Resume Next

        ITRFNorthing = northing
        ITRFEasting = easting

        WGSNorthing = northing
        WGSEasting = easting

        ' Reverse of transformFromARC: it multiplies by UTM_FACTOR and applies the shifts and
        ' cross terms with the opposite sign. The input itself serves as both the WGS and ITRF
        ' result.
        ARCNorthing = falseNorth + ((northing - falseNorth) * UTM_FACTOR) + DELTA_N + ((Math.Pow((easting - FALSE_EASTING), 2) - Math.Pow((northing - falseNorth), 2)) / 250000000000)

        ARCEasting = easting * UTM_FACTOR - DELTA_E - ((northing - falseNorth) * (easting - FALSE_EASTING)) / 125000000000
    End Sub

    Public Function geographic(ByVal lat As Double, ByVal lon As Double)
        On Error Resume Next
        If Not (IsNumeric(lat) = True) Or Not (IsNumeric(lon) = True) Then lat = 0 : lon = 0
        geogEasting(lat, lon)
        geogNorthing(lat, lon)
        Dim hemisphere As String
        ' Zero latitude counts as north, which gives a false northing of 0.
        If (lat < 0) Then
            hemisphere = "SOUTH"
        Else
            hemisphere = "NORTH"
        End If
        ' Projects lat/lon into the UTM zone of lon and then inverts the result, which fills
        ' latitude, longitude and all three grid pairs.
        transform(geogNorthing(lat, lon), geogEasting(lat, lon), hemisphere, "WGS 1984")
        ' calculateLatLong counts from meridian 33; the grid values came from lon's own zone.
        longitude = longitude - CENTRAL_MERIDIAN + CentralMeridian
    End Function

    Private Function geogEasting(ByVal lat As Double, ByVal lon As Double) As Double
        On Error Resume Next

        'init:	
        eccentricitySquared = 0.00669438

        'convert:	
        utmZone = Int((lon + 180) / 6) + 1

        CentralMeridian = (utmZone - 1) * 6 - 180 + 3

        ' 0.00669438 is ECCENTRICITY squared, the first eccentricity. E_SQUARED, used in the
        ' inverse, is SECOND_ECCENTRICITY squared.
        N = A / Math.Sqrt(1 - eccentricitySquared * Math.Pow(Math.Sin(lat * PI / 180), 2))
        T = Math.Pow(Math.Tan(lat * PI / 180), 2)

        CC = eccentricitySquared * Math.Pow(Math.Cos(lat * PI / 180), 2)

        'A is an "A"
        AA = Math.Cos(lat * PI / 180) * (lon - CentralMeridian) * PI / 180

        'MM is an "M"
        M = A * ((1 - eccentricitySquared / 4 - 3 * Math.Pow(eccentricitySquared, 2) / 64 - 5 * Math.Pow(eccentricitySquared, 3) / 256) * lat * PI / 180 - (3 * eccentricitySquared / 8 + 3 * Math.Pow(eccentricitySquared, 2) / 32 + 45 * Math.Pow(eccentricitySquared, 3) / 1024) * Math.Sin(2 * lat * PI / 180) + (15 * Math.Pow(eccentricitySquared, 2) / 256 + 45 * Math.Pow(eccentricitySquared, 3) / 1024) * Math.Sin(4 * lat * PI / 180) - (35 * Math.Pow(eccentricitySquared, 3) / 3072) * Math.Sin(6 * lat * PI / 180))

        'Calculate the UTM values...
        UTMEasting = (SCALE_FACTOR * N * (AA + (1 - T + CC) * (Math.Pow(AA, 3)) / 6 +
                      (5 - 18 * T + Math.Pow(T, 2) + 72 * CC - 58 * eccentricitySquared) * (Math.Pow(AA, 5)) / 120)) + FALSE_EASTING

        ' The value passes through a "0.00" string and back to Double, which rounds it to two
        ' decimals.
        Return Format(UTMEasting, "0.00")
    End Function

    Private Function geogNorthing(ByVal lat As Double, ByVal lon As Double) As Double

        On Error Resume Next

        'init:	
        eccentricitySquared = 0.00669438

        ' Uses the same zone and central meridian as geogEasting, so either call leaves
        ' CentralMeridian ready for geographic.
        utmZone = Int((lon + 180) / 6) + 1

        'northern or southern hemisphere?
        If lat < 0 Then
            ' Here hemisphere holds ±1, unlike the string that transform takes.
            hemisphere = -1
        Else
            hemisphere = 1
        End If

        CentralMeridian = (utmZone - 1) * 6 - 180 + 3

        'Calculate some other constants to make things easier...
        N = A / Math.Sqrt(1 - eccentricitySquared * Math.Pow(Math.Sin(lat * PI / 180), 2))
        T = Math.Pow(Math.Tan(lat * PI / 180), 2)

        CC = eccentricitySquared * Math.Pow(Math.Cos(lat * PI / 180), 2)

        'A is an "A"
        AA = Math.Cos(lat * PI / 180) * (lon - CentralMeridian) * PI / 180

        'MM is an "M"
        M = A * ((1 - eccentricitySquared / 4 - 3 * Math.Pow(eccentricitySquared, 2) / 64 - 5 * Math.Pow(eccentricitySquared, 3) / 256) * lat * PI / 180 - (3 * eccentricitySquared / 8 + 3 * Math.Pow(eccentricitySquared, 2) / 32 + 45 * Math.Pow(eccentricitySquared, 3) / 1024) * Math.Sin(2 * lat * PI / 180) + (15 * Math.Pow(eccentricitySquared, 2) / 256 + 45 * Math.Pow(eccentricitySquared, 3) / 1024) * Math.Sin(4 * lat * PI / 180) - (35 * Math.Pow(eccentricitySquared, 3) / 3072) * Math.Sin(6 * lat * PI / 180))

        'Arbitrarily offset the calculated northing in the southern hemisphere
        If hemisphere = 1 Then
            ' Southern latitudes get 10,000,000 added so that northings stay positive. geographic
            ' passes "SOUTH" for these, so transform subtracts the same amount again.
            UTMFalseNorthing = NORTH_HEMISPHERE
        Else
            UTMFalseNorthing = SOUTH_HEMISPHERE
        End If

        'Calculate the UTM values...
        UTMNorthing = SCALE_FACTOR * (M + N * Math.Tan(lat * PI / 180) *
                                      (Math.Pow(AA, 2) / 2 + (5 - T + 9 * CC + 4 * Math.Pow(CC, 2)) * Math.Pow(AA, 4) / 24 +
                                       (61 - 58 * T + Math.Pow(T, 2) + 600 * CC - 330 * eccentricitySquared) * (Math.Pow(AA, 6)) / 720)) + UTMFalseNorthing

        Return Format(UTMNorthing, "0.00")
    End Function
End Class
