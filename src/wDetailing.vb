' Adapts an inner detailing object to the cDetailing interface. Every member passes its arguments,
' in the order received, to the method of the same name on ObjInner and returns that method's
' result. Some members always call straight through. The rest first call CheckVersionMethod and
' forward only when it returns False; otherwise they return -99 without touching ObjInner. Output
' values reach the caller through ByRef parameters, so on the -99 path they keep whatever the
' caller passed in. The slab and wall-stack readers form index chains: each takes the indices of
' the levels above it plus one more, and the wrapper forwards those indices unchecked.
Option Strict On
Option Explicit On

''' <summary>
''' Friend keeps the class inside its assembly. The members marked Private can be reached from
''' outside only through a cDetailing reference. The members further down, declared without an
''' access modifier, are Public by default in a class, so they can also be called on a wDetailing
''' variable directly.
''' </summary>
Friend Class wDetailing
    Inherits cWrapper(Of cDetailing)
    Implements cDetailing

    ' DETAILING FUNCTIONS

    Private Function ClearDetailing() As Integer Implements cDetailing.ClearDetailing
        ' Always forwards, with no version check, so the result is exactly the Integer that
        ' ObjInner.ClearDetailing returns.
        Return ObjInner.ClearDetailing
    End Function

    ''' <summary>
    ''' Fills the count and the ID array through ByRef, with no guard. Under Option Strict On this
    ''' call on ObjInner is early-bound, so its signature must match these argument types at compile
    ''' time.
    ''' </summary>
    Private Function GetDetailedBeamLines(ByRef NumberItems As Integer, ByRef BeamLineIDs() As String) As Integer Implements cDetailing.GetDetailedBeamLines
        Return ObjInner.GetDetailedBeamLines(NumberItems, BeamLineIDs)
    End Function
    ''' <summary>
    ''' Extends GetDetailedBeamLines with tower and story name arrays. It is guarded, while the base
    ''' version above is not, so callers of this variant must handle a -99 result.
    ''' </summary>
    Private Function GetDetailedBeamLines_1(ByRef NumberItems As Integer, ByRef TowerNames() As String, ByRef StoryNames() As String, ByRef BeamLineIDs() As String) As Integer Implements cDetailing.GetDetailedBeamLines_1
        ' Uses the argument set 1.027, 0, 0, 1.027, 1.027, which GetDetailedBeamLineData_2 and
        ' GetSimilarBeamLines_1 also use. The guarded members further down use 1.005, 0, 0, 1.005,
        ' 0 instead. Only a False result lets the call reach ObjInner.
        If CheckVersionMethod(1.027, 0, 0, 1.027, 1.027) = False Then
            Return ObjInner.GetDetailedBeamLines_1(NumberItems, TowerNames, StoryNames, BeamLineIDs)
        Else
            ' ObjInner is not called here, so NumberItems and the three arrays stay as the caller
            ' supplied them. For example, a caller that passes NumberItems = 5 gets back -99 with
            ' NumberItems still 5, so the count cannot be trusted as output unless the return
            ' value is checked first.
            Return -99
        End If
    End Function

    ''' <summary>
    ''' The unguarded beam-line reader. One ByVal ID goes in; the span count and seventeen per-span
    ''' or per-bar arrays come back through ByRef.
    ''' </summary>
    Private Function GetDetailedBeamLineData(ByVal BeamLineID As String, ByRef ObjectUniqueNames() As String, ByRef NumberSpans As Integer, ByRef SpanLength() As Double, ByRef NumLongBars() As Integer, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieBars() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedBeamLineData
        ' The order of arguments must match ObjInner's parameter list position by position.
        ' Several neighbours share a type, for example the Double arrays SpanLength,
        ' LongBarDiameter and LongBarStartDist, so a swap would still compile but would deliver
        ' data into the wrong array.
        Return ObjInner.GetDetailedBeamLineData(BeamLineID, ObjectUniqueNames, NumberSpans, SpanLength, NumLongBars, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, _
        NumTieBars, NumTieVertLegs, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
    End Function
    ''' <summary>
    ''' Same as GetDetailedBeamLineData, with LongBarGUID added after NumLongBars and TieBarGUID
    ''' added after NumTieVertLegs. Every other argument keeps its relative order.
    ''' </summary>
    Private Function GetDetailedBeamLineData_1(ByVal BeamLineID As String, ByRef ObjectUniqueNames() As String, ByRef NumberSpans As Integer, ByRef SpanLength() As Double, ByRef NumLongBars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieBars() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedBeamLineData_1
        ' This is the first use of the 1.005 argument set. The same five numbers guard every other
        ' 1.005-tagged member in the class, so changing the gate for one of them means editing
        ' each call separately.
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedBeamLineData_1(BeamLineID, ObjectUniqueNames, NumberSpans, SpanLength, NumLongBars, LongBarGUID, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, _
        NumTieBars, NumTieVertLegs, TieBarGUID, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
        Else
            ' The early return leaves all twenty-one ByRef outputs unchanged, including the GUID
            ' arrays.
            Return -99
        End If
    End Function
    ''' <summary>
    ''' TowerName and StoryName carry no modifier, and VB.NET treats an unmarked parameter as ByVal.
    ''' Anything the inner call does to them is therefore not seen by the caller, unlike
    ''' BeamLineID's neighbours NumberOfObjects and the arrays, which are ByRef.
    ''' </summary>
    Private Function GetDetailedBeamLineData_2(TowerName As String, StoryName As String, ByVal BeamLineID As String, ByRef NumberOfObjects As Integer, ByRef ObjectUniqueNames() As String, ByRef NumberSpans As Integer, ByRef SpanLength() As Double, ByRef NumLongBars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieBars() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedBeamLineData_2
        ' This is gated by the 1.027 set, the same as GetDetailedBeamLines_1. That pairing lets
        ' the tower and story names listed there be fed back in here.
        If CheckVersionMethod(1.027, 0, 0, 1.027, 1.027) = False Then
            Return ObjInner.GetDetailedBeamLineData_2(TowerName, StoryName, BeamLineID, NumberOfObjects, ObjectUniqueNames, NumberSpans, SpanLength, NumLongBars, LongBarGUID, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, _
        NumTieBars, NumTieVertLegs, TieBarGUID, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
        Else
            ' -99 here means the inner method was never reached, so NumberOfObjects and
            ' NumberSpans keep their incoming values.
            Return -99
        End If
    End Function
    ''' <summary>
    ''' The column counterpart of GetDetailedBeamLines. It forwards without a version check.
    ''' </summary>
    Private Function GetDetailedColumnStacks(ByRef NumberItems As Integer, ByRef ColumnStackIDs() As String) As Integer Implements cDetailing.GetDetailedColumnStacks
        Return ObjInner.GetDetailedColumnStacks(NumberItems, ColumnStackIDs)
    End Function

    ''' <summary>
    ''' NumLongBarSets and NumTieZones are scalar ByRef counts. The remaining ByRef arrays carry the
    ''' per-set and per-zone values, as ObjInner fills them.
    ''' </summary>
    Private Function GetDetailedColumnStackData(ByVal ColumnStackID As String, ByRef ObjectUniqueNames() As String, ByRef NumLongBarSets As Integer, ByRef NumLongBars() As Integer, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieZones As Integer, ByRef TieBarZones() As String, ByRef NumTieBars() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedColumnStackData
        Return ObjInner.GetDetailedColumnStackData(ColumnStackID, ObjectUniqueNames, NumLongBarSets, NumLongBars, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieZones, _
                                 TieBarZones, NumTieBars, NumTieVertLegs, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
    End Function
    ''' <summary>
    ''' Adds NumTieHorLegs before NumTieVertLegs, plus the LongBarGUID and TieBarGUID arrays. The
    ''' inserted arguments shift positions, so this list cannot be reused for
    ''' GetDetailedColumnStackData.
    ''' </summary>
    Private Function GetDetailedColumnStackData_1(ByVal ColumnStackID As String, ByRef ObjectUniqueNames() As String, ByRef NumLongBarSets As Integer, ByRef NumLongBars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieZones As Integer, ByRef TieBarZones() As String, ByRef NumTieBars() As Integer, ByRef NumTieHorLegs() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedColumnStackData_1
        ' This is gated with the 1.005 set; a True result stops the call.
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedColumnStackData_1(ColumnStackID, ObjectUniqueNames, NumLongBarSets, NumLongBars, LongBarGUID, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieZones, _
                         TieBarZones, NumTieBars, NumTieHorLegs, NumTieVertLegs, TieBarGUID, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
        Else
            ' No outputs are written on this path.
            Return -99
        End If
    End Function
    ''' <summary>
    ''' Returns names, elevations and GUIDs as parallel ByRef arrays alongside NumberItems. There is
    ''' no guard.
    ''' </summary>
    Private Function GetDetailedSlabs(ByRef NumberItems As Integer, ByRef Names() As String, ByRef SlabElevations() As Double, ByRef GUIDs() As String) As Integer Implements cDetailing.GetDetailedSlabs
        Return ObjInner.GetDetailedSlabs(NumberItems, Names, SlabElevations, GUIDs)
    End Function

    ''' <summary>
    ''' SlabName is the only input. Twenty ByRef outputs follow, from NumData to GUIDs, covering bar
    ''' geometry (start and end XYZ, left and right widths, top and bottom offsets) and bend codes.
    ''' </summary>
    Private Function GetDetailedSlabBotBarData(ByVal SlabName As String, ByRef NumData As Integer, ByRef Names() As String, ByRef NumBars() As Integer, ByRef BarDiameter() As Double, ByRef BarNotation() As String, ByRef BarMaterial() As String, ByRef StartX() As Double, ByRef StartY() As Double, ByRef StartZ() As Double, ByRef EndX() As Double, ByRef EndY() As Double, ByRef EndZ() As Double, ByRef WidthLeft() As Double, ByRef WidthRight() As Double, ByRef OffsetFromTop() As Double, ByRef OffsetFromBot() As Double, ByRef StartBarBend() As Integer, ByRef EndBarBend() As Integer, ByRef GUIDs() As String) As Integer Implements cDetailing.GetDetailedSlabBotBarData
        Return ObjInner.GetDetailedSlabBotBarData(SlabName, NumData, Names, NumBars, BarDiameter, BarNotation, BarMaterial, StartX, StartY, StartZ, EndX, EndY, EndZ, WidthLeft, WidthRight, OffsetFromTop, OffsetFromBot, StartBarBend, EndBarBend, GUIDs)
    End Function
    ''' <summary>
    ''' Appends StripNames and SpanNos to the bottom-bar list. Unlike most _1 variants in this
    ''' class, it has no version guard, so it always reaches ObjInner.
    ''' </summary>
    Private Function GetDetailedSlabBotBarData_1(ByVal SlabName As String, ByRef NumData As Integer, ByRef Names() As String, ByRef NumBars() As Integer, ByRef BarDiameter() As Double, ByRef BarNotation() As String, ByRef BarMaterial() As String, ByRef StartX() As Double, ByRef StartY() As Double, ByRef StartZ() As Double, ByRef EndX() As Double, ByRef EndY() As Double, ByRef EndZ() As Double, ByRef WidthLeft() As Double, ByRef WidthRight() As Double, ByRef OffsetFromTop() As Double, ByRef OffsetFromBot() As Double, ByRef StartBarBend() As Integer, ByRef EndBarBend() As Integer, ByRef GUIDs() As String, ByRef StripNames() As String, ByRef SpanNos() As Integer) As Integer Implements cDetailing.GetDetailedSlabBotBarData_1
        Return ObjInner.GetDetailedSlabBotBarData_1(SlabName, NumData, Names, NumBars, BarDiameter, BarNotation, BarMaterial, StartX, StartY, StartZ, EndX, EndY, EndZ, WidthLeft, WidthRight, OffsetFromTop, OffsetFromBot, StartBarBend, EndBarBend, GUIDs, StripNames, SpanNos)
    End Function
    ''' <summary>
    ''' Its parameter list is identical to GetDetailedSlabBotBarData, differing only in the inner
    ''' method it calls. A change to one list usually needs the same change in the other.
    ''' </summary>
    Private Function GetDetailedSlabTopBarData(ByVal SlabName As String, ByRef NumData As Integer, ByRef Names() As String, ByRef NumBars() As Integer, ByRef BarDiameter() As Double, ByRef BarNotation() As String, ByRef BarMaterial() As String, ByRef StartX() As Double, ByRef StartY() As Double, ByRef StartZ() As Double, ByRef EndX() As Double, ByRef EndY() As Double, ByRef EndZ() As Double, ByRef WidthLeft() As Double, ByRef WidthRight() As Double, ByRef OffsetFromTop() As Double, ByRef OffsetFromBot() As Double, ByRef StartBarBend() As Integer, ByRef EndBarBend() As Integer, ByRef GUIDs() As String) As Integer Implements cDetailing.GetDetailedSlabTopBarData
        Return ObjInner.GetDetailedSlabTopBarData(SlabName, NumData, Names, NumBars, BarDiameter, BarNotation, BarMaterial, StartX, StartY, StartZ, EndX, EndY, EndZ, WidthLeft, WidthRight, OffsetFromTop, OffsetFromBot, StartBarBend, EndBarBend, GUIDs)
    End Function
    ''' <summary>
    ''' The top-bar twin of GetDetailedSlabBotBarData_1, likewise unguarded and likewise ending with
    ''' StripNames and SpanNos.
    ''' </summary>
    Private Function GetDetailedSlabTopBarData_1(ByVal SlabName As String, ByRef NumData As Integer, ByRef Names() As String, ByRef NumBars() As Integer, ByRef BarDiameter() As Double, ByRef BarNotation() As String, ByRef BarMaterial() As String, ByRef StartX() As Double, ByRef StartY() As Double, ByRef StartZ() As Double, ByRef EndX() As Double, ByRef EndY() As Double, ByRef EndZ() As Double, ByRef WidthLeft() As Double, ByRef WidthRight() As Double, ByRef OffsetFromTop() As Double, ByRef OffsetFromBot() As Double, ByRef StartBarBend() As Integer, ByRef EndBarBend() As Integer, ByRef GUIDs() As String, ByRef StripNames() As String, ByRef SpanNos() As Integer) As Integer Implements cDetailing.GetDetailedSlabTopBarData_1
        Return ObjInner.GetDetailedSlabTopBarData_1(SlabName, NumData, Names, NumBars, BarDiameter, BarNotation, BarMaterial, StartX, StartY, StartZ, EndX, EndY, EndZ, WidthLeft, WidthRight, OffsetFromTop, OffsetFromBot, StartBarBend, EndBarBend, GUIDs, StripNames, SpanNos)
    End Function
    ''' <summary>
    ''' Returns a Boolean rather than an Integer status, so there is no -99 path; the inner method's
    ''' answer passes straight through.
    ''' </summary>
    Private Function GetDetailingAvailable() As Boolean Implements cDetailing.GetDetailingAvailable
        Return ObjInner.GetDetailingAvailable
    End Function

    ''' <summary>
    ''' ObjectUniqueNames comes back as a single array while NumberUniqueObjects gives one count per
    ''' similar beam, as the inner method fills them. The wrapper does not reshape either one.
    ''' </summary>
    Private Function GetSimilarBeamLines(ByVal BeamLineID As String, ByRef NumberSimilarBeams As Integer, ByRef NumberUniqueObjects() As Integer, ByRef ObjectUniqueNames() As String) As Integer Implements cDetailing.GetSimilarBeamLines
        Return ObjInner.GetSimilarBeamLines(BeamLineID, NumberSimilarBeams, NumberUniqueObjects, ObjectUniqueNames)
    End Function
    ''' <summary>
    ''' Adds ByVal TowerName and StoryName ahead of BeamLineID.
    ''' </summary>
    Private Function GetSimilarBeamLines_1(ByVal TowerName As String, ByVal StoryName As String, ByVal BeamLineID As String, ByRef NumberSimilarBeams As Integer, ByRef NumberUniqueObjects() As Integer, ByRef ObjectUniqueNames() As String) As Integer Implements cDetailing.GetSimilarBeamLines_1
        ' This shares the 1.027 gate with the other tower- and story-aware beam members.
        If CheckVersionMethod(1.027, 0, 0, 1.027, 1.027) = False Then
            Return ObjInner.GetSimilarBeamLines_1(TowerName, StoryName, BeamLineID, NumberSimilarBeams, NumberUniqueObjects, ObjectUniqueNames)
        Else
            ' NumberSimilarBeams keeps its caller value when this branch is taken.
            Return -99
        End If
    End Function

    ''' <summary>
    ''' The column version of GetSimilarBeamLines, with the same output shape. It always forwards.
    ''' </summary>
    Private Function GetSimilarColumnStacks(ByVal ColumnStackID As String, ByRef NumberSimilarColumns As Integer, ByRef NumberUniqueObjects() As Integer, ByRef ObjectUniqueNames() As String) As Integer Implements cDetailing.GetSimilarColumnStacks
        Return ObjInner.GetSimilarColumnStacks(ColumnStackID, NumberSimilarColumns, NumberUniqueObjects, ObjectUniqueNames)
    End Function

    ''' <summary>
    ''' Slabs return only a count and a names array, with no per-item object counts.
    ''' </summary>
    Private Function GetSimilarSlabs(ByVal SlabName As String, ByRef NumberSimilarSlabs As Integer, ByRef Names() As String) As Integer Implements cDetailing.GetSimilarSlabs
        Return ObjInner.GetSimilarSlabs(SlabName, NumberSimilarSlabs, Names)
    End Function

    ''' <summary>
    ''' OverwriteExisting is ByVal, so the only thing the caller gets back is the Integer result
    ''' from the inner call.
    ''' </summary>
    Private Function StartDetailing(ByVal OverwriteExisting As Boolean) As Integer Implements cDetailing.StartDetailing
        Return ObjInner.StartDetailing(OverwriteExisting)
    End Function

    ' DESIGN FUNCTIONS

    Private Function GetBeamLongRebarData(ByVal Name As String, ByRef NumberRebarSets As Integer, ByRef BarSizeName() As String, ByRef BarArea() As Double, ByRef NumberBars() As Integer, ByRef Location() As String, ByRef ClearCover() As Double, ByRef StartCoord1() As Double, ByRef BarLength() As Double, ByRef BendingAngleStart() As Double, ByRef BendingAngleEnd() As Double, ByRef RebarSetGUID() As String) As Integer Implements cDetailing.GetBeamLongRebarData
        ' This starts the design-data readers; the four members from here on forward without a
        ' guard. Name selects the object, and NumberRebarSets plus the parallel arrays come back
        ' through ByRef.
        Return ObjInner.GetBeamLongRebarData(Name, NumberRebarSets, BarSizeName, BarArea, NumberBars, Location, ClearCover, StartCoord1, BarLength, BendingAngleStart, BendingAngleEnd, RebarSetGUID)
    End Function
    ''' <summary>
    ''' NumberLegs is declared as a Double array here. Whatever ObjInner declares, the types must
    ''' line up under Option Strict On, or this line would not compile.
    ''' </summary>
    Private Function GetBeamTieRebarData(ByVal Name As String, ByRef NumberRebarSets As Integer, ByRef BarSizeName() As String, ByRef BarArea() As Double, ByRef NumberLegs() As Double, ByRef Location() As String, ByRef ClearCover() As Double, ByRef StartCoord1() As Double, ByRef Spacing() As Double, ByRef Lengths() As Double, ByRef RebarSetGUID() As String) As Integer Implements cDetailing.GetBeamTieRebarData
        Return ObjInner.GetBeamTieRebarData(Name, NumberRebarSets, BarSizeName, BarArea, NumberLegs, Location, ClearCover, StartCoord1, Spacing, Lengths, RebarSetGUID)
    End Function
    ''' <summary>
    ''' Bar counts are split into NumberCBars, NumberR3Bars and NumberR2Bars, passed in that order.
    ''' The order differs from the R2-before-R3 order used in GetDetailedColumnStackData_2.
    ''' </summary>
    Private Function GetColumnLongRebarData(ByVal Name As String, ByRef NumberRebarSets As Integer, ByRef BarSizeName() As String, ByRef BarArea() As Double, ByRef NumberCBars() As Integer, ByRef NumberR3Bars() As Integer, ByRef NumberR2Bars() As Integer, ByRef Location() As String, ByRef ClearCover() As Double, ByRef RebarSetGUID() As String) As Integer Implements cDetailing.GetColumnLongRebarData
        Return ObjInner.GetColumnLongRebarData(Name, NumberRebarSets, BarSizeName, BarArea, NumberCBars, NumberR3Bars, NumberR2Bars, Location, ClearCover, RebarSetGUID)
    End Function
    ''' <summary>
    ''' Pattern and ConfineType are Integer arrays that the wrapper passes through without
    ''' interpreting. Their meaning rests entirely with the inner implementation.
    ''' </summary>
    Private Function GetColumnTieRebarData(ByVal Name As String, ByRef NumberRebarSets As Integer, ByRef BarSizeName() As String, ByRef BarArea() As Double, ByRef Pattern() As Integer, ByRef ConfineType() As Integer, ByRef NumberLegs2Dir() As Integer, ByRef NumberLegs3Dir() As Integer, ByRef Location() As String, ByRef ClearCover() As Double, ByRef StartCoord1() As Double, ByRef Spacing() As Double, ByRef Heights() As Double, ByRef RebarSetGUID() As String) As Integer Implements cDetailing.GetColumnTieRebarData
        Return ObjInner.GetColumnTieRebarData(Name, NumberRebarSets, BarSizeName, BarArea, Pattern, ConfineType, NumberLegs2Dir, NumberLegs3Dir, Location, ClearCover, StartCoord1, Spacing, Heights, RebarSetGUID)
    End Function

    ''' <summary>
    ''' Two ByVal IDs go in and eleven ByRef string arrays come out: eight longitudinal groups, A to
    ''' H, and three tie zones, A to C.
    ''' </summary>
    Private Function GetDetailedBeamLineGuidData(ByVal BeamLineID As String, ByVal SimilarFirstBeamUniqueID As String, ByRef LongitudinalABars() As String, ByRef LongitudinalBBars() As String, ByRef LongitudinalCBars() As String, ByRef LongitudinalDBars() As String, ByRef LongitudinalEBars() As String, ByRef LongitudinalFBars() As String, ByRef LongitudinalGBars() As String, ByRef LongitudinalHBars() As String, ByRef ZoneATies() As String, ByRef ZoneBTies() As String, ByRef ZoneCTies() As String) As Integer Implements cDetailing.GetDetailedBeamLineGuidData
        ' This is gated with the 1.005 set, even though it sits among the unguarded design
        ' readers.
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedBeamLineGuidData(BeamLineID, SimilarFirstBeamUniqueID, LongitudinalABars, LongitudinalBBars, LongitudinalCBars, LongitudinalDBars, LongitudinalEBars, LongitudinalFBars, LongitudinalGBars, LongitudinalHBars, ZoneATies, ZoneBTies, ZoneCTies)
        Else
            ' All eleven arrays are left as passed in.
            Return -99
        End If
    End Function

    ''' <summary>
    ''' Returns four string arrays: the longitudinal bars and tie groups A, B and C.
    ''' </summary>
    Private Function GetDetailedColumnStackGuidData(ByVal ColumnStackID As String, ByVal SimilarFirstColumnUniqueID As String, ByRef LongitudinalBars() As String, ByRef TiesA() As String, ByRef TiesB() As String, ByRef TiesC() As String) As Integer Implements cDetailing.GetDetailedColumnStackGuidData
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedColumnStackGuidData(ColumnStackID, SimilarFirstColumnUniqueID, LongitudinalBars, TiesA, TiesB, TiesC)
        Else
            ' The result is -99 with no call to ObjInner.
            Return -99
        End If
    End Function

    ''' <summary>
    ''' Extends GetDetailedColumnStackData_1 with NumLongR2Bars and NumLongR3Bars, and replaces the
    ''' horizontal and vertical tie-leg counts with NumTieR2Legs and NumTieR3Legs. TieBarZone is
    ''' singular here, where the earlier variants use TieBarZones.
    ''' </summary>
    Private Function GetDetailedColumnStackData_2(ByVal ColumnStackID As String, ByRef ObjectUniqueNames() As String, ByRef NumLongBarSets As Integer, ByRef NumLongBars() As Integer, ByRef NumLongR2Bars() As Integer, ByRef NumLongR3Bars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieZones As Integer, ByRef TieBarZone() As String, ByRef NumTieBars() As Integer, ByRef NumTieR2Legs() As Integer, ByRef NumTieR3Legs() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedColumnStackData_2
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedColumnStackData_2(ColumnStackID, ObjectUniqueNames, NumLongBarSets, NumLongBars, NumLongR2Bars, NumLongR3Bars, LongBarGUID, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieZones,
                                                         TieBarZone, NumTieBars, NumTieR2Legs, NumTieR3Legs, TieBarGUID, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
        Else
            ' This branch skips the inner call, so NumLongBarSets and NumTieZones retain the
            ' caller's values.
            Return -99
        End If
    End Function


    ''' <summary>
    ''' This is the root of the slab index chain. The count it reports is what callers are expected
    ''' to iterate over when calling GetDetailedSlab_OneDetailingOutputInfo, though the wrapper
    ''' itself never checks an index against it.
    ''' </summary>
    Function GetNumberDetailedSlabs(ByRef NumberDetailingOutput As Integer) As Integer Implements cDetailing.GetNumberDetailedSlabs
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetNumberDetailedSlabs(NumberDetailingOutput)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' DetailingOutputIndex is forwarded as given, with no range check here. NumberStrips comes
    ''' back for use as the bound on StripIndex at the next level.
    ''' </summary>
    Function GetDetailedSlab_OneDetailingOutputInfo(ByVal DetailingOutputIndex As Integer, ByRef Guid_ETABS As String, ByRef Floor As String, ByRef StoryNameETABS As String, ByRef LevelZ As Double, ByRef NumberStrips As Integer) As Integer Implements cDetailing.GetDetailedSlab_OneDetailingOutputInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedSlab_OneDetailingOutputInfo(DetailingOutputIndex, Guid_ETABS, Floor, StoryNameETABS, LevelZ, NumberStrips)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' This is the second level of the slab chain. It takes the output index and the strip index
    ''' and returns NumberRegions, which the region call below consumes.
    ''' </summary>
    Function GetOneDetailedSlab_OneDetailingOutput_StripInfo(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByRef Name As String, ByRef LayerName As String, ByRef StripType As String, ByRef NumberRegions As Integer) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_StripInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetOneDetailedSlab_OneDetailingOutput_StripInfo(DetailingOutputIndex, StripIndex, Name, LayerName, StripType, NumberRegions)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' Reads one strip's GUID using the same two indices as the strip-info call. It does not depend
    ''' on any count returned there.
    ''' </summary>
    Function GetOneDetailedSlab_OneDetailingOutput_StripGUID(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByRef GUID_ETABS As String) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_StripGUID
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetOneDetailedSlab_OneDetailingOutput_StripGUID(DetailingOutputIndex, StripIndex, GUID_ETABS)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' This is the third level. It returns the region rectangle corners, X1/Y1 and X2/Y2, plus
    ''' NumberTopBars and NumberBottomBars, which bound the rebar indices in the four calls that
    ''' follow.
    ''' </summary>
    Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegionInfo(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef NumberTopBars As Integer, ByRef NumberBottomBars As Integer) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegionInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegionInfo(DetailingOutputIndex, StripIndex, DetailingRegionIndex, X1, Y1, X2, Y2, NumberTopBars, NumberBottomBars)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' This is the fourth level for top bars. The four indices are forwarded in order, and a mix-up
    ''' between StripIndex and DetailingRegionIndex would still compile because both are Integer.
    ''' </summary>
    Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebarInfo(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal TopRebarIndex As Integer, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef WidthRight As Double, ByRef WidthLeft As Double, ByRef Z As Double, ByRef ReqAst As Double, ByRef ProvAst As Double) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebarInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebarInfo(DetailingOutputIndex, StripIndex, DetailingRegionIndex, TopRebarIndex, X1, Y1, X2, Y2, WidthRight, WidthLeft, Z, ReqAst, ProvAst)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' The bottom-bar counterpart of the top-rebar info call, with an identical output list. Only
    ''' BottomRebarIndex and the inner method differ.
    ''' </summary>
    Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebarInfo(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal BottomRebarIndex As Integer, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef WidthRight As Double, ByRef WidthLeft As Double, ByRef Z As Double, ByRef ReqAst As Double, ByRef ProvAst As Double) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebarInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebarInfo(DetailingOutputIndex, StripIndex, DetailingRegionIndex, BottomRebarIndex, X1, Y1, X2, Y2, WidthRight, WidthLeft, Z, ReqAst, ProvAst)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' This is the leaf for the first bar of a top rebar entry. It returns scalar values through
    ''' ByRef, one bar at a time, rather than arrays.
    ''' </summary>
    Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebar_Bar1Info(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal TopRebarIndex As Integer, ByRef GUID As String, ByRef PlaceCode As String, ByRef Dia As Double, ByRef Size As String, ByRef Number As Integer, ByRef StartDist As Double, ByRef EndDist As Double, ByRef StartBend As Integer, ByRef EndBend As Integer, ByRef Material As String) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebar_Bar1Info
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebar_Bar1Info(DetailingOutputIndex, StripIndex, DetailingRegionIndex, TopRebarIndex, GUID, PlaceCode, Dia, Size, Number, StartDist, EndDist, StartBend, EndBend, Material)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' Same signature as the Bar1 reader, but it forwards to the inner Bar2 method for the same
    ''' TopRebarIndex.
    ''' </summary>
    Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebar_Bar2Info(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal TopRebarIndex As Integer, ByRef GUID As String, ByRef PlaceCode As String, ByRef Dia As Double, ByRef Size As String, ByRef Number As Integer, ByRef StartDist As Double, ByRef EndDist As Double, ByRef StartBend As Integer, ByRef EndBend As Integer, ByRef Material As String) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebar_Bar2Info
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebar_Bar2Info(DetailingOutputIndex, StripIndex, DetailingRegionIndex, TopRebarIndex, GUID, PlaceCode, Dia, Size, Number, StartDist, EndDist, StartBend, EndBend, Material)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' This is the Bar1 leaf keyed by BottomRebarIndex. Its ByRef outputs match the top-bar leaves
    ''' field for field.
    ''' </summary>
    Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar1Info(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal BottomRebarIndex As Integer, ByRef GUID As String, ByRef PlaceCode As String, ByRef Dia As Double, ByRef Size As String, ByRef Number As Integer, ByRef StartDist As Double, ByRef EndDist As Double, ByRef StartBend As Integer, ByRef EndBend As Integer, ByRef Material As String) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar1Info
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar1Info(DetailingOutputIndex, StripIndex, DetailingRegionIndex, BottomRebarIndex, GUID, PlaceCode, Dia, Size, Number, StartDist, EndDist, StartBend, EndBend, Material)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' This is the last slab leaf, for Bar2 of a bottom rebar entry.
    ''' </summary>
    Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar2Info(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal BottomRebarIndex As Integer, ByRef GUID As String, ByRef PlaceCode As String, ByRef Dia As Double, ByRef Size As String, ByRef Number As Integer, ByRef StartDist As Double, ByRef EndDist As Double, ByRef StartBend As Integer, ByRef EndBend As Integer, ByRef Material As String) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar2Info
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar2Info(DetailingOutputIndex, StripIndex, DetailingRegionIndex, BottomRebarIndex, GUID, PlaceCode, Dia, Size, Number, StartDist, EndDist, StartBend, EndBend, Material)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' This is the root of the wall-stack chain; NumberWallStacks is its only output.
    ''' </summary>
    Function GetNumberDetailedWallStacks(ByRef NumberWallStacks As Integer) As Integer Implements cDetailing.GetNumberDetailedWallStacks
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetNumberDetailedWallStacks(NumberWallStacks)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' For one WallStackIndex it returns NumberPiers and NumberSpandrels, which split the chain
    ''' into the pier branch and the spandrel branch below.
    ''' </summary>
    Function GetDetailed_OneWallStack(ByVal WallStackIndex As Integer, ByRef GUID As String, ByRef TowerID As Integer, ByRef NumberPiers As Integer, ByRef NumberSpandrels As Integer) As Integer Implements cDetailing.GetDetailed_OneWallStack
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailed_OneWallStack(WallStackIndex, GUID, TowerID, NumberPiers, NumberSpandrels)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' This is the pier branch, level two. NumberDesignLegs bounds DesignLegIndex in the next call.
    ''' </summary>
    Function GetDetailedWall_OneWallStack_OnePierOutputInfo(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByRef StoryID As Integer, ByRef ETABSStoryName As String, ByRef NumberDesignLegs As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OnePierOutputInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedWall_OneWallStack_OnePierOutputInfo(WallStackIndex, PierIndex, StoryID, ETABSStoryName, NumberDesignLegs)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' Returns the leg's end points and ZLevel, the vertical and horizontal bar counts, and the
    ''' area object names, together with TotalAreaObjects.
    ''' </summary>
    Function GetDetailedWall_OneWallStack_OnePier_OneDesignLegOutputInfo(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByRef GUID As String, ByRef PierLabel As String, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef ZLevel As Double, ByRef NumberVerticalBars As Integer, ByRef NumberHorizontalBars As Integer, ByRef TotalAreaObjects As Integer, ByRef AreaObjectNames() As String) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLegOutputInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedWall_OneWallStack_OnePier_OneDesignLegOutputInfo(WallStackIndex, PierIndex, DesignLegIndex, GUID, PierLabel, x1, y1, z1, x2, y2, z2, ZLevel, NumberVerticalBars, NumberHorizontalBars, TotalAreaObjects, AreaObjectNames)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' The vertical-bar leaf returns three size groups, first, last and others, each as diameter,
    ''' area, Fy and notation. Twelve of its ByRef values form these groups, passed in that fixed
    ''' order.
    ''' </summary>
    Function GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneVerticalBarInfo(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByVal VerticalBarIndex As Integer, ByRef GUID As String, ByRef BarSizeFirst_Dia As Double, ByRef BarSizeFirst_Area As Double, ByRef BarSizeFirst_Fy As Double, ByRef BarSizeFirst_Notation As String, ByRef BarSizeLast_Dia As Double, ByRef BarSizeLast_Area As Double, ByRef BarSizeLast_Fy As Double, ByRef BarSizeLast_Notation As String, ByRef BarSizeOthers_Dia As Double, ByRef BarSizeOthers_Area As Double, ByRef BarSizeOthers_Fy As Double, ByRef BarSizeOthers_Notation As String, ByRef Number As Integer, ByRef StartX As Double, ByRef StartY As Double, ByRef EndX As Double, ByRef EndY As Double, ByRef StartBarBend As Integer, ByRef EndBarBend As Integer, ByRef OffsetZ As Double, ByRef BarLength As Double, ByRef LocationCode As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneVerticalBarInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneVerticalBarInfo(WallStackIndex, PierIndex, DesignLegIndex, VerticalBarIndex, GUID, BarSizeFirst_Dia, BarSizeFirst_Area, BarSizeFirst_Fy, BarSizeFirst_Notation, BarSizeLast_Dia, BarSizeLast_Area, BarSizeLast_Fy, BarSizeLast_Notation, BarSizeOthers_Dia, BarSizeOthers_Area, BarSizeOthers_Fy, BarSizeOthers_Notation, Number, StartX, StartY, EndX, EndY, StartBarBend, EndBarBend, OffsetZ, BarLength, LocationCode)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' This is the tie-bar level. NumberOfTiePlines bounds TiePLineIndex in the polyline call
    ''' below.
    ''' </summary>
    Function GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBarInfo(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByVal TieBarIndex As Integer, ByRef GUID As String, ByRef BarSize_Dia As Double, ByRef BarSize_Area As Double, ByRef BarSize_Fy As Double, ByRef BarSize_Notation As String, ByRef Spacing As Double, ByRef StartZ As Double, ByRef EndZ As Double, ByRef TieShape As Integer, ByRef NumberOfTiePlines As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBarInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBarInfo(WallStackIndex, PierIndex, DesignLegIndex, TieBarIndex, GUID, BarSize_Dia, BarSize_Area, BarSize_Fy, BarSize_Notation, Spacing, StartZ, EndZ, TieShape, NumberOfTiePlines)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' Five indices select one tie polyline. NumberPoints bounds TPLinePointIndex in the point
    ''' call.
    ''' </summary>
    Function GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBar_OneTiePlineInfo(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByVal TieBarIndex As Integer, ByVal TiePLineIndex As Integer, ByRef Dia As Double, ByRef NumberPoints As Integer, ByRef ZoneLength As Double, ByRef LocationCode As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBar_OneTiePlineInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBar_OneTiePlineInfo(WallStackIndex, PierIndex, DesignLegIndex, TieBarIndex, TiePLineIndex, Dia, NumberPoints, ZoneLength, LocationCode)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' The name omits OneWallStack, but WallStackIndex is still the first of six indices. Like its
    ''' siblings, it is gated with the 1.005 set.
    ''' </summary>
    Function GetDetailedWall_OnePier_OneDesignLeg_OneTieBar_OneTiePline_OnePoint(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByVal TieBarIndex As Integer, ByVal TiePLineIndex As Integer, ByVal TPLinePointIndex As Integer, ByRef X As Double, ByRef Y As Double, ByRef Z As Double) As Integer Implements cDetailing.GetDetailedWall_OnePier_OneDesignLeg_OneTieBar_OneTiePline_OnePoint
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedWall_OnePier_OneDesignLeg_OneTieBar_OneTiePline_OnePoint(WallStackIndex, PierIndex, DesignLegIndex, TieBarIndex, TiePLineIndex, TPLinePointIndex, X, Y, Z)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' This is the spandrel branch. NumberLongBars and NumberStirrups bound the indices for the two
    ''' spandrel leaves below, and it carries no 'v1.005 note even though it uses the same gate.
    ''' </summary>
    Function GetDetailedWall_OneWallStack_OneSpandrelOutputInfo(ByVal WallStackIndex As Integer, ByVal SpandrelIndex As Integer, ByRef GUID As String, ByRef Name As String, ByRef Height As Double, ByRef Width As Double, ByRef Thickness As Double, ByRef CoverLongBar As Double, ByRef CoverStirrups As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef NumberLongBars As Integer, ByRef NumberStirrups As Integer, ByRef TotalAreaObjects As Integer, ByRef AreaObjectNames() As String) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OneSpandrelOutputInfo
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedWall_OneWallStack_OneSpandrelOutputInfo(WallStackIndex, SpandrelIndex, GUID, Name, Height, Width, Thickness, CoverLongBar, CoverStirrups, x1, y1, z1, x2, y2, z2, NumberLongBars, NumberStirrups, TotalAreaObjects, AreaObjectNames)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' Unlike the other leaves, this one returns the bar's polyline as ByRef Double arrays X, Y and
    ''' Z together with NumberPoints.
    ''' </summary>
    Function GetDetailedWall_OneWallStack_OneSpandrel_OneLongBarInfo(ByVal WallStackIndex As Integer, ByVal SpandrelIndex As Integer, ByVal LongBarIndex As Integer, ByRef BarSize_Dia As Double, ByRef BarSize_Area As Double, ByRef BarSize_Fy As Double, ByRef BarSize_Notation As String, ByRef NumberPoints As Integer, ByRef X As Double(), ByRef Y As Double(), ByRef Z As Double(), ByRef StartType As Integer, ByRef EndType As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OneSpandrel_OneLongBarInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedWall_OneWallStack_OneSpandrel_OneLongBarInfo(WallStackIndex, SpandrelIndex, LongBarIndex, BarSize_Dia, BarSize_Area, BarSize_Fy, BarSize_Notation, NumberPoints, X, Y, Z, StartType, EndType)
        Else
            Return -99
        End If
    End Function
    ''' <summary>
    ''' The stirrup leaf returns the X1 to X2 extent, the Spacing and NumberLegs for one
    ''' StirrupsIndex.
    ''' </summary>
    Function GetDetailedWall_OneWallStack_OneSpandrel_OneStirrupsInfo(ByVal WallStackIndex As Integer, ByVal SpandrelIndex As Integer, ByVal StirrupsIndex As Integer, ByRef BarSize_Dia As Double, ByRef BarSize_Area As Double, ByRef BarSize_Fy As Double, ByRef BarSize_Notation As String, ByRef X1 As Double, ByRef X2 As Double, ByRef Spacing As Double, ByRef NumberLegs As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OneSpandrel_OneStirrupsInfo
        'v1.005
        If CheckVersionMethod(1.005, 0, 0, 1.005, 0) = False Then
            Return ObjInner.GetDetailedWall_OneWallStack_OneSpandrel_OneStirrupsInfo(WallStackIndex, SpandrelIndex, StirrupsIndex, BarSize_Dia, BarSize_Area, BarSize_Fy, BarSize_Notation, X1, X2, Spacing, NumberLegs)
        Else
            Return -99
        End If
    End Function

    ''' <summary>
    ''' objInner is typed Object and both it and version go unchanged to the cWrapper(Of cDetailing)
    ''' constructor. This class stores neither value itself.
    ''' </summary>
    Public Sub New(ByVal objInner As Object, ByVal version As Double)
        MyBase.New(objInner, version)
    End Sub
End Class
