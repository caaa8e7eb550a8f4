''' <summary>
''' What a client does: wraps the host's detailing object through the library's public start and
''' reads the detailed model back. HostDetailing, from stubs/, stands in for the host program here.
''' </summary>
Module Program

    ''' <summary>
    ''' Every query below returns an Integer code, but Main reads the output arrays without checking
    ''' it. An unanswered query leaves its outputs as Nothing, and the next index into them throws.
    ''' The order of calls is therefore fixed: detailing is started first, counts are read before
    ''' indices are used, and each nested walk goes outer index first.
    ''' </summary>
    Sub Main()
        Dim host = NewModel()
        ' Version 1.027 is the host API version that the wrapper compares each gated call against.
        ' Any call whose required version is above this number answers -99 instead of reaching the
        ' host.
        Dim detailing As cDetailing = WrapDetailing(host, 1.027)
        ' This call must come first. Until it runs, the host answers every query with 1 and sets
        ' no outputs. After it, GetDetailingAvailable reports True.
        Console.WriteLine($"StartDetailing: {detailing.StartDetailing(True)}, available: {detailing.GetDetailingAvailable()}")

        Dim n As Integer, ids() As String = Nothing, towers() As String = Nothing, stories() As String = Nothing
        ' With the model from NewModel this gives n = 2, ids = {"B1", "B1"}, towers = {"T1", "T1"}
        ' and stories = {"Story1", "Story2"}. The three arrays are parallel, so entry i of each
        ' describes the same beam line.
        detailing.GetDetailedBeamLines_1(n, towers, stories, ids)
        For i = 0 To n - 1
            Dim objects As Integer, names() As String = Nothing, spans As Integer, spanLength() As Double = Nothing, numLong() As Integer = Nothing, longGuid() As String = Nothing, longDia() As Double = Nothing, longNotation() As String = Nothing, longStart() As Double = Nothing, longStartBend() As Integer = Nothing, longEndBend() As Integer = Nothing, longLength() As Double = Nothing, layers() As Integer = Nothing, numTie() As Integer = Nothing, legs() As Integer = Nothing, tieGuid() As String = Nothing, tieDia() As Double = Nothing, tieNotation() As String = Nothing, tieStart() As Double = Nothing, tieSpacing() As Double = Nothing, tieType() As Integer = Nothing
            ' Both beam lines share the ID "B1", so they are fetched with the overload that also
            ' takes tower and story. A lookup by ID alone takes the first match, which would
            ' return the Story1 line twice. Here ret is 0, spans is 2 and spanLength is {6, 4.5}.
            Dim ret = detailing.GetDetailedBeamLineData_2(towers(i), stories(i), ids(i), objects, names, spans, spanLength, numLong, longGuid, longDia, longNotation, longStart, longStartBend, longEndBend, longLength, layers, numTie, legs, tieGuid, tieDia, tieNotation, tieStart, tieSpacing, tieType)
            Console.WriteLine($"Beam line {ids(i)} ({towers(i)}/{stories(i)}): {ret}, {spans} spans of {String.Join(", ", spanLength)}, long bars {numLong(0)} {longNotation(0)}, ties {numTie(0)} {tieNotation(0)} at {tieSpacing(0)}")
        Next
        Dim similar As Integer, uniqueCounts() As Integer = Nothing, uniqueNames() As String = Nothing
        ' similar is the length of the line's SimilarNumberUniqueObjects, so it is 1 here.
        ' uniqueNames is one flat list, {"21", "22"}, and uniqueCounts = {2} says how many of
        ' those names belong to each similar line in turn.
        detailing.GetSimilarBeamLines_1("T1", "Story1", "B1", similar, uniqueCounts, uniqueNames)
        Console.WriteLine($"Beam lines similar to B1: {similar}: {String.Join(", ", uniqueNames)}")

        Dim zones As Integer, objectNames() As String = Nothing, sets As Integer, bars() As Integer = Nothing, r2() As Integer = Nothing, r3() As Integer = Nothing, guids() As String = Nothing, dia() As Double = Nothing, notation() As String = Nothing, start() As Double = Nothing, sb() As Integer = Nothing, eb() As Integer = Nothing, length() As Double = Nothing, layer() As Integer = Nothing, zone() As String = Nothing, ties() As Integer = Nothing, r2Legs() As Integer = Nothing, r3Legs() As Integer = Nothing, tieGuids() As String = Nothing, tDia() As Double = Nothing, tNotation() As String = Nothing, tStart() As Double = Nothing, tSpacing() As Double = Nothing, tType() As Integer = Nothing
        ' This reuses n and ids and replaces them: n becomes 1 and ids becomes {"C1"}.
        detailing.GetDetailedColumnStacks(n, ids)
        ' This call returns R2 and R3 counts instead of one legs count. bars, r2 and r3 come back
        ' as {8}, {3} and {2}, and sets is 1 because it is the length of NumLongBars. zones is 2,
        ' matching zone = {"A", "B"}, and the tie arrays run parallel to zone.
        Dim code = detailing.GetDetailedColumnStackData_2(ids(0), objectNames, sets, bars, r2, r3, guids, dia, notation, start, sb, eb, length, layer, zones, zone, ties, r2Legs, r3Legs, tieGuids, tDia, tNotation, tStart, tSpacing, tType)
        Console.WriteLine($"Column stack {ids(0)}: {code}, {bars(0)} {notation(0)} bars ({r2(0)} along R2, {r3(0)} along R3), ties {tNotation(0)} in zones {String.Join(", ", zone)}")
        Dim longitudinal() As String = Nothing, tiesA() As String = Nothing, tiesB() As String = Nothing, tiesC() As String = Nothing
        ' The second argument is a key into the stack's GuidData, set in NewModel. The four arrays
        ' come back in stored order: longitudinal = {"CL-1", "CL-2"}, then CA-1, CB-1 and CC-1.
        detailing.GetDetailedColumnStackGuidData(ids(0), "C1-1", longitudinal, tiesA, tiesB, tiesC)
        Console.WriteLine($"Column stack {ids(0)} bar GUIDs: {String.Join(", ", longitudinal)}")

        Dim elevations() As Double = Nothing
        ' This overwrites n, ids and the column guids array. It gives n = 1, ids = {"S1"},
        ' elevations = {3.5} and guids = {"S-1"}.
        detailing.GetDetailedSlabs(n, ids, elevations, guids)
        Dim count As Integer, names2() As String = Nothing, num() As Integer = Nothing, sDia() As Double = Nothing, sNotation() As String = Nothing, material() As String = Nothing, sx() As Double = Nothing, sy() As Double = Nothing, sz() As Double = Nothing, ex() As Double = Nothing, ey() As Double = Nothing, ez() As Double = Nothing, wl() As Double = Nothing, wr() As Double = Nothing, offTop() As Double = Nothing, offBot() As Double = Nothing, sBend() As Integer = Nothing, eBend() As Integer = Nothing, barGuids() As String = Nothing, strips() As String = Nothing, spanNos() As Integer = Nothing
        ' count is the length of the top bars' Names, so it is 1. The model never filled sDia,
        ' material, the coordinates and several others, so those come back as Nothing. Only the
        ' filled arrays are printed.
        detailing.GetDetailedSlabTopBarData_1(ids(0), count, names2, num, sDia, sNotation, material, sx, sy, sz, ex, ey, ez, wl, wr, offTop, offBot, sBend, eBend, barGuids, strips, spanNos)
        Console.WriteLine($"Slab {ids(0)} at {elevations(0)}: top bars {names2(0)}: {num(0)} {sNotation(0)} in strip {strips(0)} span {spanNos(0)}")
        ' The same variables are reassigned, and every output is overwritten, including with
        ' Nothing. The bottom bars set no StripNames or SpanNos, so strips and spanNos become
        ' Nothing after this call.
        detailing.GetDetailedSlabBotBarData_1(ids(0), count, names2, num, sDia, sNotation, material, sx, sy, sz, ex, ey, ez, wl, wr, offTop, offBot, sBend, eBend, barGuids, strips, spanNos)
        Console.WriteLine($"Slab {ids(0)}: bottom bars {names2(0)}: {num(0)} {sNotation(0)}, {wl(0)} left and {wr(0)} right")

        Dim guid As String = Nothing, floor As String = Nothing, story As String = Nothing, z As Double, stripCount As Integer
        ' The index walk reads SlabOutputs, not the Slabs list used above. n becomes 1, and each
        ' later index must stay below the count returned one level up.
        detailing.GetNumberDetailedSlabs(n)
        detailing.GetDetailedSlab_OneDetailingOutputInfo(0, guid, floor, story, z, stripCount)
        Dim name As String = Nothing, layerName As String = Nothing, stripType As String = Nothing, regions As Integer
        detailing.GetOneDetailedSlab_OneDetailingOutput_StripInfo(0, 0, name, layerName, stripType, regions)
        Dim x1, y1, x2, y2, widthRight, widthLeft, reqAst, provAst As Double, topBars, bottomBars As Integer
        ' The region holds one top and one bottom rebar, so topBars and bottomBars are both 1. x2
        ' becomes 6 and y2 becomes 1.
        detailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegionInfo(0, 0, 0, x1, y1, x2, y2, topBars, bottomBars)
        ' The rebar's own coordinates were never set, so x1 through y2 are overwritten with 0. z
        ' also changes from 3.5 to 0. reqAst is 0.0004 and provAst is 0.00045.
        detailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebarInfo(0, 0, 0, 0, x1, y1, x2, y2, widthRight, widthLeft, z, reqAst, provAst)
        Dim place As String = Nothing, size As String = Nothing, mat As String = Nothing, barDia, startDist, endDist As Double, number, startBend, endBend As Integer
        ' Bar2 has no GUID, so guid is overwritten with Nothing. number comes back as 6, size as
        ' T16 and mat as A615Gr60.
        detailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar2Info(0, 0, 0, 0, guid, place, barDia, size, number, startDist, endDist, startBend, endBend, mat)
        Console.WriteLine($"Slab walk: {n} output on {floor}, strip {name} ({stripType}), {topBars} top and {bottomBars} bottom rebar; bottom rebar 0 needs {reqAst}, has {provAst}; its bar 2: {number} {size} {mat}")

        Dim tower, piers, spandrels, storyId, legCount, vertical, horizontal, areas As Integer, label As String = Nothing, zLevel As Double, areaNames() As String = Nothing, z1, z2 As Double
        detailing.GetNumberDetailedWallStacks(n)
        detailing.GetDetailed_OneWallStack(0, guid, tower, piers, spandrels)
        detailing.GetDetailedWall_OneWallStack_OnePierOutputInfo(0, 0, storyId, story, legCount)
        ' vertical counts the leg's vertical bar entries, so it is 1, not the entry's Number of
        ' 10. horizontal likewise counts tie bar entries and is 1. guid is overwritten with
        ' Nothing again.
        detailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLegOutputInfo(0, 0, 0, guid, label, x1, y1, z1, x2, y2, z2, zLevel, vertical, horizontal, areas, areaNames)
        Dim fy, area, spacing, startZ, endZ As Double, notationTie As String = Nothing, shape, plines, points, location As Integer, zoneLength, px, py, pz As Double
        ' The tie's BarSize only had Notation set, so barDia, area and fy come back as 0. spacing
        ' is 0.2, shape is 1 and plines is 1.
        detailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBarInfo(0, 0, 0, 0, guid, barDia, area, fy, notationTie, spacing, startZ, endZ, shape, plines)
        ' points is the length of the pline's X array, so it is 2. barDia now becomes 0.01.
        detailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBar_OneTiePlineInfo(0, 0, 0, 0, 0, barDia, points, zoneLength, location)
        ' Unlike its siblings, the method name omits the wall stack, but the first index is still
        ' the stack. Point 1 is (1.5, 0, 0.1). An index of 2 or more returns 1 and leaves px, py
        ' and pz unchanged.
        detailing.GetDetailedWall_OnePier_OneDesignLeg_OneTieBar_OneTiePline_OnePoint(0, 0, 0, 0, 0, 1, px, py, pz)
        Console.WriteLine($"Wall walk: {n} stack, {piers} pier on {story}, leg {label} with {vertical} vertical and {horizontal} tie bars; tie {notationTie} at {spacing}, {points} points, point 1 at ({px}, {py}, {pz})")
        Dim sName As String = Nothing, height, width, thickness, coverLong, coverStirrups, sx1, sx2 As Double, longBars, stirrups, legsCount As Integer
        ' The spandrel never set AreaObjectNames, so areas becomes 0 and areaNames becomes
        ' Nothing, replacing the leg's values. longBars and stirrups are list counts, each 1 here.
        detailing.GetDetailedWall_OneWallStack_OneSpandrelOutputInfo(0, 0, guid, sName, height, width, thickness, coverLong, coverStirrups, x1, y1, z1, x2, y2, z2, longBars, stirrups, areas, areaNames)
        ' spacing is 0.15 and legsCount is 2. barDia, area and fy are reset to 0 because only
        ' Notation was set.
        detailing.GetDetailedWall_OneWallStack_OneSpandrel_OneStirrupsInfo(0, 0, 0, barDia, area, fy, notationTie, sx1, sx2, spacing, legsCount)
        Console.WriteLine($"Spandrel {sName}: {height} deep, {longBars} long bars, {stirrups} stirrups set: {notationTie} at {spacing} with {legsCount} legs")

        Dim setCount As Integer, barSize() As String = Nothing, barArea() As Double = Nothing, numberBars() As Integer = Nothing, loc() As String = Nothing, cover() As Double = Nothing, coord() As Double = Nothing, barLength() As Double = Nothing, angleStart() As Double = Nothing, angleEnd() As Double = Nothing, setGuid() As String = Nothing
        ' This design rebar query is keyed by frame object name, apart from the beam lines.
        ' setCount is the length of BarSizeName, so it is 2. numberBars is {3, 2} and loc is
        ' {"Bottom", "Top"}.
        detailing.GetBeamLongRebarData("F1", setCount, barSize, barArea, numberBars, loc, cover, coord, barLength, angleStart, angleEnd, setGuid)
        Console.WriteLine($"Design rebar of beam F1: {setCount} sets, {numberBars(0)} {barSize(0)} at the {loc(0)}")
        Dim cBars() As Integer = Nothing, r3Bars() As Integer = Nothing, r2Bars() As Integer = Nothing
        ' This F2 entry sets no Location, ClearCover or RebarSetGUID, so loc, cover and setGuid
        ' become Nothing here. cBars, r3Bars and r2Bars come back as {4}, {2} and {3}.
        detailing.GetColumnLongRebarData("F2", setCount, barSize, barArea, cBars, r3Bars, r2Bars, loc, cover, setGuid)
        Console.WriteLine($"Design rebar of column F2: {cBars(0)} corner, {r3Bars(0)} R3 and {r2Bars(0)} R2 bars of {barSize(0)}")

        ' This second wrapper holds the same host object. The host was already marked detailed by
        ' StartDetailing above, so a call that passes the 1.0 version check gets the host's normal
        ' answer. One that needs a newer version returns -99, as WrapDetailing documents.
        Dim older As cDetailing = WrapDetailing(host, 1.0)
        Console.WriteLine($"At version 1.0, GetDetailedBeamLines_1 returns {older.GetDetailedBeamLines_1(n, towers, stories, ids)}")
        Console.WriteLine($"At version 1.0, GetDetailedColumnStackGuidData returns {older.GetDetailedColumnStackGuidData("C1", "C1-1", longitudinal, tiesA, tiesB, tiesC)}")
    End Sub

    ''' <summary>
    ''' Two beam lines, a column stack, a slab with its detailing output, a wall stack with a pier
    ''' and a spandrel, and the design rebar of a beam and a column.
    ''' </summary>
    Function NewModel() As HostDetailing
        Dim host As New HostDetailing
        ' This builds two beam lines that share ID "B1" and tower "T1" and differ only by story.
        ' Main depends on that when it uses the tower-and-story lookups.
        For Each story In {"Story1", "Story2"}
            ' Each array holds one entry per bar set or tie zone, and every count the host returns
            ' is an array length. NumberSpans is 2 from SpanLength. SimilarNumberUniqueObjects {2}
            ' assigns both names in SimilarObjectUniqueNames to the single similar line.
            host.BeamLines.Add(New BeamLine With {.ID = "B1", .TowerName = "T1", .StoryName = story, .ObjectUniqueNames = {"11", "12"},
                .SpanLength = {6.0, 4.5}, .NumLongBars = {3}, .LongBarGUID = {"LB-1"}, .LongBarDiameter = {0.02}, .LongBarNotation = {"3T20"},
                .LongBarStartDist = {0}, .LongBarStartBend = {1}, .LongBarEndBend = {1}, .LongBarLength = {10.5}, .LongBarNumLayers = {1},
                .NumTieBars = {40}, .NumTieVertLegs = {2}, .TieBarGUID = {"TB-1"}, .TieBarDiameter = {0.01}, .TieBarNotation = {"T10"},
                .TieBarStartDist = {0.05}, .TieBarSpacing = {0.2}, .TieBarType = {1},
                .SimilarNumberUniqueObjects = {2}, .SimilarObjectUniqueNames = {"21", "22"}})
        Next
        ' This is one longitudinal bar set, because NumLongBars has one entry, and two tie zones.
        ' The tie arrays must be as long as TieBarZones. NumTieVertLegs and NumTieHorLegs are left
        ' unset, so the variants that return them hand back Nothing.
        Dim column As New ColumnStack With {.ID = "C1", .ObjectUniqueNames = {"31"}, .NumLongBars = {8}, .NumLongR2Bars = {3}, .NumLongR3Bars = {2},
            .LongBarNotation = {"8T25"}, .TieBarZones = {"A", "B"}, .NumTieBars = {10, 12}, .NumTieR2Legs = {2, 2}, .NumTieR3Legs = {3, 3},
            .TieBarNotation = {"T10", "T10"}, .TieBarSpacing = {0.1, 0.2}}
        ' GetDetailedColumnStackGuidData reads entries 0 to 3 of the stored array without checking
        ' its length. A key must therefore hold at least four arrays, in the order longitudinal
        ' bars, ties A, ties B, ties C.
        column.GuidData("C1-1") = {New String() {"CL-1", "CL-2"}, New String() {"CA-1"}, New String() {"CB-1"}, New String() {"CC-1"}}
        host.ColumnStacks.Add(column)

        ' The slab name "S1" is the key for the slab bar queries. SimilarSlabs supplies
        ' GetSimilarSlabs.
        Dim slab As New Slab With {.Name = "S1", .Elevation = 3.5, .GUID = "S-1", .SimilarSlabs = {"S2"}}
        ' TopBars and BotBars already exist when a Slab is created, so only their arrays are
        ' assigned here. NumData is taken from Names, and the other arrays are read by the same
        ' index.
        slab.TopBars.Names = {"Top1"} : slab.TopBars.NumBars = {12} : slab.TopBars.BarNotation = {"T12"} : slab.TopBars.StripNames = {"CSA1"} : slab.TopBars.SpanNos = {1}
        slab.BotBars.Names = {"Bot1"} : slab.BotBars.NumBars = {20} : slab.BotBars.BarNotation = {"T16"} : slab.BotBars.WidthLeft = {0.5} : slab.BotBars.WidthRight = {0.75}
        host.Slabs.Add(slab)
        ' This data feeds only the index walk through SlabOutputs. Nothing here is linked to the
        ' Slabs list above.
        Dim rebar As New SlabRebar With {.WidthRight = 0.75, .WidthLeft = 0.5, .ReqAst = 0.0004, .ProvAst = 0.00045}
        ' Bar2 is replaced. Bar1 keeps the empty SlabBar that SlabRebar creates, so a Bar1 query
        ' answers 0 with empty values rather than 1.
        rebar.Bar2 = New SlabBar With {.Number = 6, .Size = "T16", .Material = "A615Gr60"}
        Dim region As New SlabDetailingRegion With {.X2 = 6, .Y2 = 1}
        ' This adds a top rebar with all default values so that the region reports one top rebar.
        region.TopRebars.Add(New SlabRebar)
        region.BottomRebars.Add(rebar)
        Dim strip As New SlabStrip With {.Name = "CSA1", .LayerName = "A", .StripType = "Column strip", .GUID_ETABS = "ST-1"}
        strip.Regions.Add(region)
        Dim output As New SlabDetailingOutput With {.Guid_ETABS = "S-1", .Floor = "Story1", .StoryNameETABS = "Story1", .LevelZ = 3.5}
        output.Strips.Add(strip)
        host.SlabOutputs.Add(output)

        Dim tie As New WallTieBar With {.Spacing = 0.2, .TieShape = 1}
        tie.BarSize.Notation = "T10"
        ' NumberPoints and the bound on the point index both come from X. Y and Z must therefore
        ' be at least as long as X, or a point query throws.
        tie.TiePlines.Add(New WallTiePline With {.Dia = 0.01, .X = {0, 1.5}, .Y = {0, 0}, .Z = {0.1, 0.1}})
        Dim leg As New WallDesignLeg With {.PierLabel = "P1", .x2 = 1.5, .AreaObjectNames = {"41"}}
        ' Number 10 lives on the bar entry. The leg still reports one vertical bar, because only
        ' entries are counted.
        leg.VerticalBars.Add(New WallVerticalBar With {.Number = 10})
        leg.TieBars.Add(tie)
        Dim pier As New WallPier With {.StoryID = 1, .ETABSStoryName = "Story1"}
        pier.DesignLegs.Add(leg)
        Dim spandrel As New WallSpandrel With {.Name = "S1", .Height = 0.9, .Width = 2, .Thickness = 0.25}
        spandrel.LongBars.Add(New SpandrelLongBar With {.X = {0, 2}, .Y = {0, 0}, .Z = {0, 0}})
        Dim stirrups As New SpandrelStirrups With {.Spacing = 0.15, .NumberLegs = 2}
        stirrups.BarSize.Notation = "T10"
        spandrel.Stirrups.Add(stirrups)
        Dim wall As New WallStack With {.GUID = "W-1", .TowerID = 1}
        wall.Piers.Add(pier)
        wall.Spandrels.Add(spandrel)
        host.WallStacks.Add(wall)

        ' Design rebar is stored per frame object name. Its set count is the length of
        ' BarSizeName, so a FrameRebar without BarSizeName reports 0 sets.
        host.BeamLongRebars("F1") = New FrameRebar With {.BarSizeName = {"T20", "T16"}, .NumberBars = {3, 2}, .Location = {"Bottom", "Top"}}
        host.ColumnLongRebars("F2") = New FrameRebar With {.BarSizeName = {"T25"}, .NumberCBars = {4}, .NumberR3Bars = {2}, .NumberR2Bars = {3}}
        Return host
    End Function

End Module
