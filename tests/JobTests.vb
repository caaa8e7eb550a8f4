''' <summary>
''' The detailing jobs as a client runs them: through the public start, around the stand-in for the
''' host filled with a small model, checking that the model's values arrive in their places.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Wraps at 1.027, the highest version any member needs in WrapperTests, so every call below
    ''' reaches the host; StartDetailing must also return 0, so each test reads from an already
    ''' detailed model.
    ''' </summary>
    Private Shared Function Detailed(host As HostDetailing) As cDetailing
        Dim detailing = WrapDetailing(host, 1.027)
        Assert.Equal(0, detailing.StartDetailing(True))
        Return detailing
    End Function

    <Fact>
    Public Sub RunClearAndAvailability()
        Dim host As New HostDetailing
        host.ColumnStacks.Add(New ColumnStack With {.ID = "C1"})
        ' Wraps directly instead of using Detailed, because the state before any detailing is what
        ' is checked first.
        Dim detailing = WrapDetailing(host, 1.027)
        Dim n As Integer, ids() As String = Nothing
        ' Before StartDetailing nothing is available, and the column stack query returns 1 instead
        ' of the 0 that successful calls here return.
        Assert.False(detailing.GetDetailingAvailable())
        Assert.Equal(1, detailing.GetDetailedColumnStacks(n, ids))
        Assert.Equal(0, detailing.StartDetailing(False))
        Assert.True(detailing.GetDetailingAvailable())
        Assert.Equal(0, detailing.GetDetailedColumnStacks(n, ids))
        Assert.Equal({"C1"}, ids)
        ' ClearDetailing returns to the undetailed state, so the same query fails again with 1.
        Assert.Equal(0, detailing.ClearDetailing())
        Assert.False(detailing.GetDetailingAvailable())
        Assert.Equal(1, detailing.GetDetailedColumnStacks(n, ids))
    End Sub

    <Fact>
    Public Sub BeamLinesByTowerAndStory()
        Dim host As New HostDetailing
        ' Both lines share ID B1 and tower T1 and differ only in story, so the data and similarity
        ' queries must use tower and story as well as the ID to reach the upper one.
        host.BeamLines.Add(New BeamLine With {.ID = "B1", .TowerName = "T1", .StoryName = "Story1", .SpanLength = {4.0}})
        ' Values are chosen distinct from each other, so an output read from the wrong array or
        ' index fails the tuple comparison.
        Dim upper As New BeamLine With {.ID = "B1", .TowerName = "T1", .StoryName = "Story2", .ObjectUniqueNames = {"21", "22"}, .SpanLength = {6.0, 4.5},
            .NumLongBars = {3}, .LongBarGUID = {"LG"}, .LongBarDiameter = {0.02}, .LongBarStartDist = {0.1}, .LongBarLength = {10.5},
            .NumTieBars = {40}, .NumTieVertLegs = {2}, .TieBarGUID = {"TG"}, .TieBarStartDist = {0.05}, .TieBarSpacing = {0.2},
            .SimilarNumberUniqueObjects = {2}, .SimilarObjectUniqueNames = {"31", "32"}}
        ' Eleven one-element arrays, G0 to G10, keyed by object name 21; the guid-data query must
        ' hand them back in this order, one per output argument.
        upper.GuidData("21") = Enumerable.Range(0, 11).Select(Function(i) New String() {"G" & i}).ToArray()
        host.BeamLines.Add(upper)
        Dim detailing = Detailed(host)

        Dim n As Integer, towers() As String = Nothing, stories() As String = Nothing, ids() As String = Nothing
        ' Both lines are listed, and the expected stories follow the order the lines were added to
        ' the host.
        Assert.Equal(0, detailing.GetDetailedBeamLines_1(n, towers, stories, ids))
        Assert.Equal(2, n)
        Assert.Equal({"Story1", "Story2"}, stories)

        Dim objects, spans As Integer, names() As String = Nothing, spanLength(), longDia(), longStart(), longLength(), tieDia(), tieStart(), tieSpacing() As Double
        Dim numLong(), startBend(), endBend(), layers(), numTie(), legs(), tieType() As Integer, longGuid(), longNotation(), tieGuid(), tieNotation() As String
        Assert.Equal(0, detailing.GetDetailedBeamLineData_2("T1", "Story2", "B1", objects, names, spans, spanLength, numLong, longGuid, longDia, longNotation, longStart, startBend, endBend, longLength, layers, numTie, legs, tieGuid, tieDia, tieNotation, tieStart, tieSpacing, tieType))
        ' spanLength(1) is 4.5, the second span of the Story2 line; 4.0 would mean the Story1 line
        ' was picked. objects and spans are both 2, from the two unique names and the two span
        ' lengths.
        Assert.Equal((2, 2, 4.5, 3, "LG", 0.1, 10.5, 40, 2, "TG", 0.05, 0.2), (objects, spans, spanLength(1), numLong(0), longGuid(0), longStart(0), longLength(0), numTie(0), legs(0), tieGuid(0), tieStart(0), tieSpacing(0)))

        Dim similar As Integer, counts() As Integer = Nothing
        Assert.Equal(0, detailing.GetSimilarBeamLines_1("T1", "Story2", "B1", similar, counts, names))
        ' SimilarNumberUniqueObjects {2} is one group of two, so similar is 1, counts(0) is 2, and
        ' names holds the group's members flattened, with 32 at index 1.
        Assert.Equal((1, 2, "32"), (similar, counts(0), names(1)))

        ' Upper bound 10 gives eleven slots, one per ByRef output of the guid-data call.
        Dim bars(10)() As String
        Assert.Equal(0, detailing.GetDetailedBeamLineGuidData("B1", "21", bars(0), bars(1), bars(2), bars(3), bars(4), bars(5), bars(6), bars(7), bars(8), bars(9), bars(10)))
        ' Only the first element of each returned array is compared, against G0 through G10 in
        ' order.
        Assert.Equal(Enumerable.Range(0, 11).Select(Function(i) "G" & i), bars.Select(Function(b) b(0)))
    End Sub

    <Fact>
    Public Sub ColumnStacksWithR2AndR3Counts()
        Dim host As New HostDetailing
        ' Two tie zones with different values per zone, so index 1 of each tie output must come
        ' from zone B.
        Dim column As New ColumnStack With {.ID = "C1", .ObjectUniqueNames = {"41"}, .NumLongBars = {8}, .NumLongR2Bars = {3}, .NumLongR3Bars = {2},
            .TieBarZones = {"A", "B"}, .NumTieBars = {10, 12}, .NumTieR2Legs = {4, 4}, .NumTieR3Legs = {5, 5}, .TieBarSpacing = {0.1, 0.2},
            .SimilarNumberUniqueObjects = {1}, .SimilarObjectUniqueNames = {"42"}}
        ' Four guid arrays for object 41, read back as longitudinal bars followed by ties A, B and
        ' C.
        column.GuidData("41") = {New String() {"L"}, New String() {"A"}, New String() {"B"}, New String() {"C"}}
        host.ColumnStacks.Add(column)
        Dim detailing = Detailed(host)

        Dim sets, zones As Integer, names(), longGuid(), longNotation(), zone(), tieGuid(), tieNotation() As String, longDia(), longStart(), longLength(), tieDia(), tieStart(), tieSpacing() As Double
        Dim bars(), r2(), r3(), startBend(), endBend(), layers(), ties(), r2Legs(), r3Legs(), tieType() As Integer
        Assert.Equal(0, detailing.GetDetailedColumnStackData_2("C1", names, sets, bars, r2, r3, longGuid, longDia, longNotation, longStart, startBend, endBend, longLength, layers, zones, zone, ties, r2Legs, r3Legs, tieGuid, tieDia, tieNotation, tieStart, tieSpacing, tieType))
        ' sets is 1 from the single longitudinal entry and zones is 2 from the two zone names; 12,
        ' 4, 5 and 0.2 belong to zone B, not A.
        Assert.Equal((1, 8, 3, 2, 2, "B", 12, 4, 5, 0.2), (sets, bars(0), r2(0), r3(0), zones, zone(1), ties(1), r2Legs(1), r3Legs(1), tieSpacing(1)))

        Dim similar As Integer, counts() As Integer = Nothing
        Assert.Equal(0, detailing.GetSimilarColumnStacks("C1", similar, counts, names))
        ' The similarity call overwrites the names variable the data call filled, leaving the one
        ' similar member 42.
        Assert.Equal((1, "42"), (similar, names(0)))

        Dim longitudinal(), tiesA(), tiesB(), tiesC() As String
        Assert.Equal(0, detailing.GetDetailedColumnStackGuidData("C1", "41", longitudinal, tiesA, tiesB, tiesC))
        Assert.Equal({"L", "A", "B", "C"}, {longitudinal(0), tiesA(0), tiesB(0), tiesC(0)})
    End Sub

    <Fact>
    Public Sub SlabsTopAndBottomBars()
        Dim host As New HostDetailing
        Dim slab As New Slab With {.Name = "S1", .Elevation = 3.5, .GUID = "SG", .SimilarSlabs = {"S2", "S3"}}
        ' Top bars carry strip names and span numbers while bottom bars carry widths, so each side
        ' is checked on fields only it sets.
        slab.TopBars.Names = {"Top1"} : slab.TopBars.NumBars = {12} : slab.TopBars.StripNames = {"CSA1"} : slab.TopBars.SpanNos = {2}
        slab.BotBars.Names = {"Bot1"} : slab.BotBars.NumBars = {20} : slab.BotBars.WidthLeft = {0.5} : slab.BotBars.WidthRight = {0.75}
        host.Slabs.Add(slab)
        Dim detailing = Detailed(host)

        Dim n As Integer, names() As String = Nothing, elevations() As Double = Nothing, guids() As String = Nothing
        Assert.Equal(0, detailing.GetDetailedSlabs(n, names, elevations, guids))
        Assert.Equal((1, "S1", 3.5, "SG"), (n, names(0), elevations(0), guids(0)))

        Dim count As Integer, num(), startBend(), endBend(), spanNos() As Integer, notation(), material(), strips() As String
        Dim dia(), sx(), sy(), sz(), ex(), ey(), ez(), widthLeft(), widthRight(), offTop(), offBot() As Double
        ' Top and bottom calls share every output variable, so the bottom call must replace each
        ' of them.
        Assert.Equal(0, detailing.GetDetailedSlabTopBarData_1("S1", count, names, num, dia, notation, material, sx, sy, sz, ex, ey, ez, widthLeft, widthRight, offTop, offBot, startBend, endBend, guids, strips, spanNos))
        Assert.Equal(("Top1", 12, "CSA1", 2), (names(0), num(0), strips(0), spanNos(0)))
        Assert.Equal(0, detailing.GetDetailedSlabBotBarData_1("S1", count, names, num, dia, notation, material, sx, sy, sz, ex, ey, ez, widthLeft, widthRight, offTop, offBot, startBend, endBend, guids, strips, spanNos))
        Assert.Equal(("Bot1", 20, 0.5, 0.75), (names(0), num(0), widthLeft(0), widthRight(0)))
        ' Changing the returned array, 0.5 to 500, must not change what the next call returns: the
        ' re-read is required to give 0.5 again.
        widthLeft(0) *= 1000
        Assert.Equal(0, detailing.GetDetailedSlabBotBarData_1("S1", count, names, num, dia, notation, material, sx, sy, sz, ex, ey, ez, widthLeft, widthRight, offTop, offBot, startBend, endBend, guids, strips, spanNos))
        Assert.Equal(0.5, widthLeft(0))

        Assert.Equal(0, detailing.GetSimilarSlabs("S1", n, names))
        Assert.Equal({"S2", "S3"}, names)
    End Sub

    <Fact>
    Public Sub SlabWalkDownToABottomRebarsBar2()
        Dim host As New HostDetailing
        ' X2 here is 6 while the region's is 3, so the rebar query must overwrite the x2 the
        ' region query filled.
        Dim rebar As New SlabRebar With {.X2 = 6, .WidthRight = 0.75, .WidthLeft = 0.5, .ReqAst = 0.0004, .ProvAst = 0.00045}
        rebar.Bar2 = New SlabBar With {.GUID = "B2", .Dia = 0.016, .Number = 6, .StartDist = 0.1, .EndDist = 5.9, .StartBend = 1, .EndBend = 2}
        Dim region As New SlabDetailingRegion With {.X1 = 1, .Y1 = 2, .X2 = 3, .Y2 = 4}
        region.BottomRebars.Add(rebar)
        Dim strip As New SlabStrip With {.Name = "CSA1", .StripType = "Column", .GUID_ETABS = "SG"}
        strip.Regions.Add(region)
        Dim output As New SlabDetailingOutput With {.Floor = "Story1", .LevelZ = 3.5}
        output.Strips.Add(strip)
        host.SlabOutputs.Add(output)
        Dim detailing = Detailed(host)

        Dim n, strips, regions, tops, bottoms As Integer, guid, floor, story, name, layer, type As String, z, x1, y1, x2, y2 As Double
        ' Each level is reached by index: output 0, strip 0, region 0, bottom rebar 0, matching
        ' the one object added at each level.
        Assert.Equal(0, detailing.GetNumberDetailedSlabs(n))
        ' guid and story are filled but unchecked here; guid is checked only after the strip GUID
        ' call replaces it.
        Assert.Equal(0, detailing.GetDetailedSlab_OneDetailingOutputInfo(0, guid, floor, story, z, strips))
        Assert.Equal((1, "Story1", 3.5, 1), (n, floor, z, strips))
        Assert.Equal(0, detailing.GetOneDetailedSlab_OneDetailingOutput_StripInfo(0, 0, name, layer, type, regions))
        Assert.Equal(0, detailing.GetOneDetailedSlab_OneDetailingOutput_StripGUID(0, 0, guid))
        Assert.Equal(("CSA1", "Column", 1, "SG"), (name, type, regions, guid))
        Assert.Equal(0, detailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegionInfo(0, 0, 0, x1, y1, x2, y2, tops, bottoms))
        ' tops is 0 and bottoms 1 because only BottomRebars received a rebar.
        Assert.Equal((1.0, 2.0, 3.0, 4.0, 0, 1), (x1, y1, x2, y2, tops, bottoms))

        Dim widthRight, widthLeft, reqAst, provAst As Double
        Assert.Equal(0, detailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebarInfo(0, 0, 0, 0, x1, y1, x2, y2, widthRight, widthLeft, z, reqAst, provAst))
        Assert.Equal((6.0, 0.75, 0.5, 0.0004, 0.00045), (x2, widthRight, widthLeft, reqAst, provAst))
        Dim place, size, material As String, dia, startDist, endDist As Double, number, startBend, endBend As Integer
        ' place, size and material are received but not asserted; the other values must match
        ' Bar2.
        Assert.Equal(0, detailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar2Info(0, 0, 0, 0, guid, place, dia, size, number, startDist, endDist, startBend, endBend, material))
        Assert.Equal(("B2", 0.016, 6, 0.1, 5.9, 1, 2), (guid, dia, number, startDist, endDist, startBend, endBend))
    End Sub

    <Fact>
    Public Sub WallWalkDownToATiePolylinePointAndASpandrelsStirrups()
        Dim host As New HostDetailing
        ' The tie's polyline LocationCode 2 differs from the vertical bar's 1, so the location
        ' variable shows which call wrote it last.
        Dim tie As New WallTieBar With {.Spacing = 0.2, .StartZ = 0.1, .EndZ = 2.9, .TieShape = 3}
        tie.TiePlines.Add(New WallTiePline With {.Dia = 0.01, .ZoneLength = 0.6, .LocationCode = 2, .X = {0, 1.5}, .Y = {0.2, 0.3}, .Z = {0.4, 0.5}})
        Dim leg As New WallDesignLeg With {.PierLabel = "P1", .x2 = 1.5, .ZLevel = 3, .AreaObjectNames = {"51"}}
        leg.VerticalBars.Add(New WallVerticalBar With {.Number = 10, .StartX = 0.05, .EndY = 0.2, .OffsetZ = 0.3, .BarLength = 3.6, .LocationCode = 1})
        ' Set only on BarSizeLast; the vertical bar call must return it in d(3), the first value
        ' of the second group of three doubles.
        leg.VerticalBars(0).BarSizeLast.Dia = 0.016
        leg.TieBars.Add(tie)
        Dim pier As New WallPier With {.StoryID = 2, .ETABSStoryName = "Story2"}
        pier.DesignLegs.Add(leg)
        Dim spandrel As New WallSpandrel With {.Name = "SP1", .Height = 0.9}
        spandrel.Stirrups.Add(New SpandrelStirrups With {.X1 = 0.1, .X2 = 1.9, .Spacing = 0.15, .NumberLegs = 2})
        Dim wall As New WallStack With {.GUID = "WG", .TowerID = 1}
        wall.Piers.Add(pier)
        wall.Spandrels.Add(spandrel)
        host.WallStacks.Add(wall)
        Dim detailing = Detailed(host)

        Dim n, tower, piers, spandrels, storyID, legs, vertical, horizontal, areas As Integer, guid, story, label As String, names() As String = Nothing
        Dim x1, y1, z1, x2, y2, z2, zLevel As Double
        Assert.Equal(0, detailing.GetNumberDetailedWallStacks(n))
        ' Wall indices run stack, pier, design leg, then bar or tie, polyline and point, one more
        ' index per level.
        Assert.Equal(0, detailing.GetDetailed_OneWallStack(0, guid, tower, piers, spandrels))
        Assert.Equal((1, "WG", 1, 1, 1), (n, guid, tower, piers, spandrels))
        Assert.Equal(0, detailing.GetDetailedWall_OneWallStack_OnePierOutputInfo(0, 0, storyID, story, legs))
        Assert.Equal((2, "Story2", 1), (storyID, story, legs))
        Assert.Equal(0, detailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLegOutputInfo(0, 0, 0, guid, label, x1, y1, z1, x2, y2, z2, zLevel, vertical, horizontal, areas, names))
        ' vertical and horizontal are both 1, matching the leg's one vertical bar and one tie bar;
        ' areas is 1 from one area object name.
        Assert.Equal(("P1", 1.5, 3.0, 1, 1, 1, "51"), (label, x2, zLevel, vertical, horizontal, areas, names(0)))

        ' d and notation are scratch slots for outputs not all checked, reused by the later tie,
        ' polyline and stirrup calls.
        Dim d(8) As Double, notation(2) As String, number, startBend, endBend, location As Integer, startX, startY, endX, endY, offsetZ, barLength As Double
        Assert.Equal(0, detailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneVerticalBarInfo(0, 0, 0, 0, guid, d(0), d(1), d(2), notation(0), d(3), d(4), d(5), notation(1), d(6), d(7), d(8), notation(2), number, startX, startY, endX, endY, startBend, endBend, offsetZ, barLength, location))
        Assert.Equal((0.016, 10, 0.05, 0.2, 0.3, 3.6, 1), (d(3), number, startX, endY, offsetZ, barLength, location))

        Dim spacing, startZ, endZ As Double, shape, plines, points As Integer, zoneLength, x, y, z As Double
        Assert.Equal(0, detailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBarInfo(0, 0, 0, 0, guid, d(0), d(1), d(2), notation(0), spacing, startZ, endZ, shape, plines))
        Assert.Equal((0.2, 0.1, 2.9, 3, 1), (spacing, startZ, endZ, shape, plines))
        Assert.Equal(0, detailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBar_OneTiePlineInfo(0, 0, 0, 0, 0, d(0), points, zoneLength, location))
        Assert.Equal((0.01, 2, 0.6, 2), (d(0), points, zoneLength, location))
        ' The last index picks point 1, the second entry of X, Y and Z: 1.5, 0.3 and 0.5.
        Assert.Equal(0, detailing.GetDetailedWall_OnePier_OneDesignLeg_OneTieBar_OneTiePline_OnePoint(0, 0, 0, 0, 0, 1, x, y, z))
        Assert.Equal((1.5, 0.3, 0.5), (x, y, z))

        Dim legCount As Integer
        ' Spandrel 0, stirrup set 0; x1, x2 and spacing overwrite what the leg and tie calls left.
        Assert.Equal(0, detailing.GetDetailedWall_OneWallStack_OneSpandrel_OneStirrupsInfo(0, 0, 0, d(0), d(1), d(2), notation(0), x1, x2, spacing, legCount))
        Assert.Equal((0.1, 1.9, 0.15, 2), (x1, x2, spacing, legCount))
    End Sub

    <Fact>
    Public Sub DesignRebarOfBeamsAndColumns()
        Dim host As New HostDetailing
        ' Rebar is keyed by frame name, F1 for beams and F2 for columns, each kind in its own
        ' dictionary.
        host.BeamLongRebars("F1") = New FrameRebar With {.BarSizeName = {"T20", "T16"}, .NumberBars = {3, 2}, .Location = {"Bottom", "Top"}, .BarLength = {6, 2}}
        host.BeamTieRebars("F1") = New FrameRebar With {.BarSizeName = {"T10"}, .NumberLegs = {2}, .Spacing = {0.2}, .Lengths = {5.5}}
        host.ColumnLongRebars("F2") = New FrameRebar With {.BarSizeName = {"T25"}, .NumberCBars = {4}, .NumberR3Bars = {2}, .NumberR2Bars = {3}, .ClearCover = {0.04}}
        host.ColumnTieRebars("F2") = New FrameRebar With {.BarSizeName = {"T10"}, .Pattern = {1}, .ConfineType = {2}, .NumberLegs2Dir = {3}, .NumberLegs3Dir = {4}, .Heights = {3.2}}
        Dim detailing = Detailed(host)

        Dim sets As Integer, size(), location(), guids() As String, area(), cover(), start(), length(), angleStart(), angleEnd(), legs(), spacing(), lengths(), heights() As Double
        Dim bars(), cBars(), r3(), r2(), pattern(), confine(), legs2(), legs3() As Integer
        Assert.Equal(0, detailing.GetBeamLongRebarData("F1", sets, size, area, bars, location, cover, start, length, angleStart, angleEnd, guids))
        ' sets is 2 from the two bar sizes; index 1 must be the Top set, its BarLength 2 reported
        ' in length.
        Assert.Equal((2, "T16", 2, "Top", 2.0), (sets, size(1), bars(1), location(1), length(1)))
        Assert.Equal(0, detailing.GetBeamTieRebarData("F1", sets, size, area, legs, location, cover, start, spacing, lengths, guids))
        Assert.Equal((1, "T10", 2.0, 0.2, 5.5), (sets, size(0), legs(0), spacing(0), lengths(0)))
        Assert.Equal(0, detailing.GetColumnLongRebarData("F2", sets, size, area, cBars, r3, r2, location, cover, guids))
        ' The C, R3 and R2 counts 4, 2 and 3 differ, so swapped outputs fail.
        Assert.Equal(("T25", 4, 2, 3, 0.04), (size(0), cBars(0), r3(0), r2(0), cover(0)))
        Assert.Equal(0, detailing.GetColumnTieRebarData("F2", sets, size, area, pattern, confine, legs2, legs3, location, cover, start, spacing, heights, guids))
        Assert.Equal((1, 2, 3, 4, 3.2), (pattern(0), confine(0), legs2(0), legs3(0), heights(0)))
    End Sub

End Class
