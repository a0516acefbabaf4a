''' <summary>
''' Drives each operation of the routing web-service client against the in-process server, whose
''' service address the constructor sets as the client's Url. Most tests start from three points
''' 0.01 degrees apart, beginning at the origin. The expected distances, times and ring radii all
''' follow from that spacing. Route results are checked once in AssertRoute, and both the one-object
''' form and the many-out-parameter form of the route call must pass it. The last test starts every
''' Begin call before ending any, so several requests are in flight together.
''' </summary>
Public Class ACTDCWSTests
    Implements IClassFixture(Of ServerFixture)

    Private ReadOnly client As New DCService.ACTDCWS()
    Private ReadOnly environ As New DCService.Environ With {.UserID = "user1"}

    Public Sub New(fixture As ServerFixture)
        client.Url = fixture.Server.ServiceUrl
    End Sub

    ' Points 0.01 degrees apart on the equator lie 1112 m apart: 67 s, 1 minute at 60 km/h.
    Private Shared Function EquatorLocs() As DCService.Loc()
        Return {New DCService.Loc With {.Lon = "0", .Lat = "0"},
                New DCService.Loc With {.Lon = "0", .Lat = "0.01"},
                New DCService.Loc With {.Lon = "0", .Lat = "0.02"}}
    End Function

    Private Shared Function RouteParam() As DCService.Param
        Return New DCService.Param With {
            .Datum = DATUM.WGS84, .CoordinateFormat = COORDINATEFORMAT.CF_DECIMAL6, .CalcKind = CALCKIND.DIST,
            .NotUseHiway = USEHIGHWAY.USE, .LocsOutput = LOCSOUTPUT.OUTPUT,
            .PntsOutput = PNTSOUTPUT.OUTPUT, .RnsOutput = RNSOUTPUT.OUTPUT}
    End Function

    Private Shared Function Start() As DCService.GeoPnt
        Return New DCService.GeoPnt With {.Lon = "0", .Lat = "0"}
    End Function

    ''' <summary>
    ''' These checks are shared by both route calls. The cumulative Dist grows by 1112 per leg. DSec
    ''' for 2224 m at 60 km/h (133.4 s) comes out as 133. Time is that figure in whole minutes, so
    ''' 67 gives 1 and 133 gives 2. Pnts are checked after their first entry, and the last of the
    ''' three Rns carries the full 2224.
    ''' </summary>
    Private Shared Sub AssertRoute(locs As DCService.Loc(), pnts As DCService.Pnt(), rns As DCService.Rn(), network As DCService.NWInfo)
        Assert.Equal({0, 1112, 2224}, locs.Select(Function(l) l.Dist))
        Assert.Equal({0, 67, 133}, locs.Select(Function(l) l.DSec))
        Assert.Equal({0, 1, 2}, locs.Select(Function(l) l.Time))
        Assert.Equal({"0.01", "0.02"}, pnts.Skip(1).Select(Function(p) p.Lat))
        Assert.Equal(3, rns.Length)
        Assert.Equal("0.02", rns(2).Lat)
        Assert.Equal(2224, rns(2).Dist)
        Assert.Equal("road", network.Folder)
    End Sub

    <Fact>
    Public Sub InvokeServiceCalculatesARoute()
        Dim calc As New DCService.DCCommand With {
            .Command = COMMAND.CALCROUTE, .Environ = environ, .Param = RouteParam(), .Locs = EquatorLocs()}
        ' InvokeService writes its results into the same DCCommand it was sent, so calc is read
        ' back afterwards.
        Assert.True(client.InvokeService(calc))
        Assert.Equal("OK", calc.ResultMessage)
        AssertRoute(calc.Locs, calc.Pnts, calc.Rns, calc.NWInfo)
    End Sub

    <Fact>
    Public Sub InvokeServiceRefusesAnotherCommandAndSaysWhy()
        Dim calc As New DCService.DCCommand With {
            .Command = COMMAND.CALCAREA, .Environ = environ, .Param = RouteParam(), .Locs = EquatorLocs()}
        ' An unsupported command returns False, puts the reason in ResultMessage and leaves the
        ' result arrays unset.
        Assert.False(client.InvokeService(calc))
        Assert.Equal("The command is not supported.", calc.ResultMessage)
        Assert.Null(calc.Pnts)
    End Sub

    <Fact>
    Public Sub InvokeServiceSeparateFillsEachOutParameter()
        Dim message As String = Nothing
        Dim param As DCService.Param = Nothing
        Dim locs As DCService.Loc() = Nothing
        Dim pnts As DCService.Pnt() = Nothing
        Dim rns As DCService.Rn() = Nothing
        Dim trds As DCService.Trd() = Nothing
        Dim network As DCService.NWInfo = Nothing
        Assert.True(client.InvokeServiceSeparate(COMMAND.CALCROUTE, environ, RouteParam(), EquatorLocs(),
                                                 message, param, locs, pnts, rns, trds, network))
        Assert.Equal("OK", message)
        Assert.Equal(COORDINATEFORMAT.CF_DECIMAL6, CType(param.CoordinateFormat, COORDINATEFORMAT))
        AssertRoute(locs, pnts, rns, network)
        ' trds is left Nothing for this route request.
        Assert.Null(trds)
    End Sub

    <Fact>
    Public Sub GetNearestLinkNamesThePointsCell()
        Dim linkCode As String = Nothing
        ' The code is the point's longitude and latitude cut to three decimals and scaled by 1000,
        ' so 139.7671 gives 139767 and 35.6812 gives 35681.
        Assert.Equal(0, client.GetNearestLink(environ, DATUM.WGS84, COORDINATEFORMAT.CF_DECIMAL, "139.7671", "35.6812", 100, 0, linkCode))
        Assert.Equal("139767_35681", linkCode)
        ' A non-numeric longitude makes the call return a non-zero code instead.
        Assert.NotEqual(0, client.GetNearestLink(environ, DATUM.WGS84, COORDINATEFORMAT.CF_DECIMAL, "east", "35.6812", 100, 0, linkCode))
    End Sub

    <Fact>
    Public Sub GetCensusTrafficAndLinkShapeReadsTheCellBack()
        Dim traffic As Integer
        Dim shape As DCService.Pnt() = Nothing
        Assert.Equal(0, client.GetCensusTrafficAndLinkShape(environ, "139767_35681", DATUM.WGS84, COORDINATEFORMAT.CF_DECIMAL, traffic, shape))
        ' The shape holds the two corners of that 0.001-degree cell, with the low corner first.
        Assert.Equal({"139.767", "35.681", "139.768", "35.682"}, shape.SelectMany(Function(p) {p.Lon, p.Lat}))
        Assert.InRange(traffic, 142, 145)
    End Sub

    <Fact>
    Public Sub CalcAreaRingsTheStartAtTheRange()
        Dim pnts As DCService.Pnt() = Nothing
        Dim network As DCService.NWInfo = Nothing
        Dim param As New DCService.CAParam With {
            .StartGeoPnt = Start(), .AreaKind = AREAKIND.DIST, .AreaRange = 1000, .PolygonKind = POLYGONKIND.SINGLEPOLYGON}
        Assert.Equal(0, client.CalcArea(environ, param, pnts, network))
        ' The result is a single 1000 m ring of 16 points. At 1112 m per 0.01 degree, 1000 m is
        ' 0.008993 degrees, so the first point lies due north. Point 8, half way round, lies due
        ' south.
        Assert.Equal(16, pnts.Length)
        Assert.Equal("0.008993", pnts(0).Lat)
        Assert.Equal("-0.008993", pnts(8).Lat)
        Assert.Equal("road", network.Folder)

        param.StartGeoPnt = Nothing
        ' Without a start point the call fails with a non-zero code.
        Assert.NotEqual(0, client.CalcArea(environ, param, pnts, network))
    End Sub

    <Fact>
    Public Sub CalcDivideAreaGivesRingsInnerFirst()
        Dim polygon As DCService.Pnt() = Nothing
        Dim network As DCService.NWInfo = Nothing
        Dim param As New DCService.CAParam With {
            .StartGeoPnt = Start(), .AreaKind = AREAKIND.TIME, .AreaRange = 2, .PolygonLevel = 2}
        Assert.Equal(0, client.CalcDivideArea(environ, param, polygon, network))
        ' Two levels give two 16-point rings in one array, inner ring first. At a range of 2 the
        ' inner ring sits at 0.008993 and the outer ring at twice that, 0.017986.
        Assert.Equal(32, polygon.Length)
        Assert.Equal("0.008993", polygon(0).Lat)
        Assert.Equal("0.017986", polygon(16).Lat)
        Assert.Equal("road", network.Folder)
    End Sub

    <Fact>
    Public Sub CalcOneWayMeasuresEachPlaceFromTheStart()
        Dim places = {New DCService.GeoLoc With {.Lon = "0", .Lat = "0.01"}, New DCService.GeoLoc With {.Lon = "0.01", .Lat = "0"}}
        Dim network As DCService.NWInfo = Nothing
        Dim param As New DCService.COWParam With {.StartGeoPnt = Start(), .CalcKind = CALCKIND.TIME}
        Assert.Equal(0, client.CalcOneWay(environ, param, places, network))
        ' Results are written back into the places array itself. Both places lie 0.01 degrees from
        ' the start, one north and one east, so both get 1112 and 67.
        Assert.Equal({1112, 1112}, places.Select(Function(p) p.Dist))
        Assert.Equal({67, 67}, places.Select(Function(p) p.DSec))
        Assert.Equal("road", network.Folder)
    End Sub

    <Fact>
    Public Sub GetDCWSMessageLooksTheNumberUp()
        Assert.Equal("OK", client.GetDCWSMessage(environ, 0))
        ' An unknown message number gives an empty string, not a failure.
        Assert.Equal("", client.GetDCWSMessage(environ, 999))
    End Sub

    <Fact>
    Public Sub BeginAndEndPairsGiveTheSameResults()
        Dim calc As New DCService.DCCommand With {.Command = COMMAND.CALCROUTE, .Param = RouteParam(), .Locs = EquatorLocs()}
        ' All Begin calls are issued before any End call, so the requests overlap. calc carries no
        ' Environ here.
        Dim routed = client.BeginInvokeService(calc, Nothing, Nothing)
        Dim separate = client.BeginInvokeServiceSeparate(COMMAND.CALCROUTE, environ, RouteParam(), EquatorLocs(),
                                                         Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        ' Passing zero for datum and coordinate format still yields the same link code as the
        ' explicit WGS84 call.
        Dim link = client.BeginGetNearestLink(environ, 0, 0, "139.7671", "35.6812", 0, 0, Nothing, Nothing, Nothing)
        Dim census = client.BeginGetCensusTrafficAndLinkShape(environ, "139767_35681", 0, 0, 0, Nothing, Nothing, Nothing)
        Dim param As New DCService.CAParam With {.StartGeoPnt = Start(), .AreaKind = AREAKIND.DIST, .AreaRange = 1000, .PolygonLevel = 2}
        Dim area = client.BeginCalcArea(environ, param, Nothing, Nothing, Nothing, Nothing)
        Dim divided = client.BeginCalcDivideArea(environ, param, Nothing, Nothing, Nothing, Nothing)
        Dim places = {New DCService.GeoLoc With {.Lon = "0", .Lat = "0.01"}}
        Dim oneWay = client.BeginCalcOneWay(environ, New DCService.COWParam With {.StartGeoPnt = Start()}, places, Nothing, Nothing, Nothing)
        Dim message = client.BeginGetDCWSMessage(environ, 0, Nothing, Nothing)

        Assert.True(client.EndInvokeService(routed, calc))
        Assert.Equal(2224, calc.Locs(2).Dist)

        Dim text As String = Nothing
        Dim outParam As DCService.Param = Nothing
        Dim locs As DCService.Loc() = Nothing
        Dim pnts As DCService.Pnt() = Nothing
        Dim rns As DCService.Rn() = Nothing
        Dim trds As DCService.Trd() = Nothing
        Dim network As DCService.NWInfo = Nothing
        Assert.True(client.EndInvokeServiceSeparate(separate, text, outParam, locs, pnts, rns, trds, network))
        AssertRoute(locs, pnts, rns, network)

        Dim linkCode As String = Nothing
        Assert.Equal(0, client.EndGetNearestLink(link, linkCode))
        Assert.Equal("139767_35681", linkCode)

        Dim traffic As Integer
        Dim shape As DCService.Pnt() = Nothing
        Assert.Equal(0, client.EndGetCensusTrafficAndLinkShape(census, traffic, shape))
        Assert.Equal(2, shape.Length)

        ' pnts and network are reused, and each End call overwrites them. That is why the count
        ' reads 16 for the single ring and then 32 for the two-level result.
        Assert.Equal(0, client.EndCalcArea(area, pnts, network))
        Assert.Equal(16, pnts.Length)
        Assert.Equal(0, client.EndCalcDivideArea(divided, pnts, network))
        Assert.Equal(32, pnts.Length)

        Dim measured As DCService.GeoLoc() = Nothing
        ' The places go in through the Begin call but come back through the End call's out array.
        Assert.Equal(0, client.EndCalcOneWay(oneWay, measured, network))
        Assert.Equal(1112, measured(0).Dist)

        Assert.Equal("OK", client.EndGetDCWSMessage(message))
    End Sub
End Class
