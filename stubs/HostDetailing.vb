Option Strict On
Option Explicit On

''' <summary>
''' Stand-in for the host program's own detailing object, which is not on these machines. It holds a
''' small detailed model that its caller fills in (see DetailingModel.vb) and answers every cDetailing
''' call from it; it computes no engineering. StartDetailing marks the model detailed, ClearDetailing
''' clears that and GetDetailingAvailable tells which. A query returns 0 with the model's values, or
''' 1, leaving its outputs alone, before StartDetailing or for a name or index the model does not
''' hold. Indices count from 0.
''' </summary>
Public Class HostDetailing
    Implements cDetailing

    Public ReadOnly BeamLines As New List(Of BeamLine)
    Public ReadOnly ColumnStacks As New List(Of ColumnStack)
    Public ReadOnly Slabs As New List(Of Slab)
    Public ReadOnly SlabOutputs As New List(Of SlabDetailingOutput)
    Public ReadOnly WallStacks As New List(Of WallStack)
    Public ReadOnly BeamLongRebars As New Dictionary(Of String, FrameRebar)
    Public ReadOnly BeamTieRebars As New Dictionary(Of String, FrameRebar)
    Public ReadOnly ColumnLongRebars As New Dictionary(Of String, FrameRebar)
    Public ReadOnly ColumnTieRebars As New Dictionary(Of String, FrameRebar)

    Private m_Detailed As Boolean

    ' LOOKUPS: each gives Nothing before StartDetailing or for what the model does not hold.

    Private Function Held(Of T As Class)(ByVal items As List(Of T), ByVal index As Integer) As T
        If Not m_Detailed OrElse items Is Nothing OrElse index < 0 OrElse index >= items.Count Then Return Nothing
        Return items(index)
    End Function

    Private Function Held(Of T As Class)(ByVal items As List(Of T), ByVal match As Func(Of T, Boolean)) As T
        If Not m_Detailed Then Return Nothing
        Return items.FirstOrDefault(match)
    End Function

    Private Function Held(Of T As Class)(ByVal items As Dictionary(Of String, T), ByVal name As String) As T
        Dim item As T = Nothing
        If m_Detailed AndAlso name IsNot Nothing Then items.TryGetValue(name, item)
        Return item
    End Function

    ''' <summary>
    ''' A copy of a model array, as the host hands its arrays across COM, so that a client that writes
    ''' into an array it got back does not change what later calls return.
    ''' </summary>
    Private Shared Function Copy(Of T)(ByVal items() As T) As T()
        Return If(items Is Nothing, Nothing, CType(items.Clone(), T()))
    End Function

    Private Shared Function Count(ByVal items As Array) As Integer
        Return If(items Is Nothing, 0, items.Length)
    End Function

    ' DETAILING

    Public Function StartDetailing(ByVal OverwriteExisting As Boolean) As Integer Implements cDetailing.StartDetailing
        ' In this stub, StartDetailing only sets the flag and ignores OverwriteExisting, and its
        ' results are whatever the caller put into the model beforehand. The host program's own
        ' call runs the detailing, deleting earlier results when OverwriteExisting is True.
        m_Detailed = True
        Return 0
    End Function

    Public Function ClearDetailing() As Integer Implements cDetailing.ClearDetailing
        ' Only the flag is reset here, and the model keeps its data, so a later StartDetailing
        ' brings back the same results. The host program's call deletes its detailing results
        ' instead.
        m_Detailed = False
        Return 0
    End Function

    Public Function GetDetailingAvailable() As Boolean Implements cDetailing.GetDetailingAvailable
        Return m_Detailed
    End Function

    ' BEAM LINES AND COLUMN STACKS

    Public Function GetDetailedBeamLines(ByRef NumberItems As Integer, ByRef BeamLineIDs() As String) As Integer Implements cDetailing.GetDetailedBeamLines
        Dim towers() As String = Nothing, stories() As String = Nothing
        Return GetDetailedBeamLines_1(NumberItems, towers, stories, BeamLineIDs)
    End Function

    Public Function GetDetailedBeamLines_1(ByRef NumberItems As Integer, ByRef TowerNames() As String, ByRef StoryNames() As String, ByRef BeamLineIDs() As String) As Integer Implements cDetailing.GetDetailedBeamLines_1
        If Not m_Detailed Then Return 1
        NumberItems = BeamLines.Count
        TowerNames = BeamLines.Select(Function(b) b.TowerName).ToArray()
        StoryNames = BeamLines.Select(Function(b) b.StoryName).ToArray()
        BeamLineIDs = BeamLines.Select(Function(b) b.ID).ToArray()
        Return 0
    End Function

    Private Function BeamLine(ByVal BeamLineID As String) As BeamLine
        Return Held(BeamLines, Function(b) b.ID = BeamLineID)
    End Function

    Private Function BeamLine(ByVal TowerName As String, ByVal StoryName As String, ByVal BeamLineID As String) As BeamLine
        Return Held(BeamLines, Function(b) b.ID = BeamLineID AndAlso b.TowerName = TowerName AndAlso b.StoryName = StoryName)
    End Function

    Public Function GetDetailedBeamLineData(ByVal BeamLineID As String, ByRef ObjectUniqueNames() As String, ByRef NumberSpans As Integer, ByRef SpanLength() As Double, ByRef NumLongBars() As Integer, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieBars() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedBeamLineData
        Dim guids() As String = Nothing
        Return GetDetailedBeamLineData_1(BeamLineID, ObjectUniqueNames, NumberSpans, SpanLength, NumLongBars, guids, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieBars, NumTieVertLegs, guids, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
    End Function

    Public Function GetDetailedBeamLineData_1(ByVal BeamLineID As String, ByRef ObjectUniqueNames() As String, ByRef NumberSpans As Integer, ByRef SpanLength() As Double, ByRef NumLongBars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieBars() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedBeamLineData_1
        Dim numberOfObjects As Integer
        Return BeamLineData(BeamLine(BeamLineID), numberOfObjects, ObjectUniqueNames, NumberSpans, SpanLength, NumLongBars, LongBarGUID, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieBars, NumTieVertLegs, TieBarGUID, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
    End Function

    Public Function GetDetailedBeamLineData_2(ByVal TowerName As String, ByVal StoryName As String, ByVal BeamLineID As String, ByRef NumberOfObjects As Integer, ByRef ObjectUniqueNames() As String, ByRef NumberSpans As Integer, ByRef SpanLength() As Double, ByRef NumLongBars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieBars() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedBeamLineData_2
        Return BeamLineData(BeamLine(TowerName, StoryName, BeamLineID), NumberOfObjects, ObjectUniqueNames, NumberSpans, SpanLength, NumLongBars, LongBarGUID, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieBars, NumTieVertLegs, TieBarGUID, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
    End Function

    Private Function BeamLineData(ByVal b As BeamLine, ByRef NumberOfObjects As Integer, ByRef ObjectUniqueNames() As String, ByRef NumberSpans As Integer, ByRef SpanLength() As Double, ByRef NumLongBars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieBars() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer
        If b Is Nothing Then Return 1
        NumberOfObjects = Count(b.ObjectUniqueNames)
        ObjectUniqueNames = Copy(b.ObjectUniqueNames)
        NumberSpans = Count(b.SpanLength)
        SpanLength = Copy(b.SpanLength)
        NumTieVertLegs = Copy(b.NumTieVertLegs)
        BarsData(b, NumLongBars, LongBarGUID, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieBars, TieBarGUID, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
        Return 0
    End Function

    ''' <summary>
    ''' The outputs that beam lines and column stacks share.
    ''' </summary>
    Private Shared Sub BarsData(ByVal d As DetailedBars, ByRef NumLongBars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieBars() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer)
        NumLongBars = Copy(d.NumLongBars)
        LongBarGUID = Copy(d.LongBarGUID)
        LongBarDiameter = Copy(d.LongBarDiameter)
        LongBarNotation = Copy(d.LongBarNotation)
        LongBarStartDist = Copy(d.LongBarStartDist)
        LongBarStartBend = Copy(d.LongBarStartBend)
        LongBarEndBend = Copy(d.LongBarEndBend)
        LongBarLength = Copy(d.LongBarLength)
        LongBarNumLayers = Copy(d.LongBarNumLayers)
        NumTieBars = Copy(d.NumTieBars)
        TieBarGUID = Copy(d.TieBarGUID)
        TieBarDiameter = Copy(d.TieBarDiameter)
        TieBarNotation = Copy(d.TieBarNotation)
        TieBarStartDist = Copy(d.TieBarStartDist)
        TieBarSpacing = Copy(d.TieBarSpacing)
        TieBarType = Copy(d.TieBarType)
    End Sub

    Public Function GetSimilarBeamLines(ByVal BeamLineID As String, ByRef NumberSimilarBeams As Integer, ByRef NumberUniqueObjects() As Integer, ByRef ObjectUniqueNames() As String) As Integer Implements cDetailing.GetSimilarBeamLines
        Return Similar(BeamLine(BeamLineID), NumberSimilarBeams, NumberUniqueObjects, ObjectUniqueNames)
    End Function

    Public Function GetSimilarBeamLines_1(ByVal TowerName As String, ByVal StoryName As String, ByVal BeamLineID As String, ByRef NumberSimilarBeams As Integer, ByRef NumberUniqueObjects() As Integer, ByRef ObjectUniqueNames() As String) As Integer Implements cDetailing.GetSimilarBeamLines_1
        Return Similar(BeamLine(TowerName, StoryName, BeamLineID), NumberSimilarBeams, NumberUniqueObjects, ObjectUniqueNames)
    End Function

    Public Function GetSimilarColumnStacks(ByVal ColumnStackID As String, ByRef NumberSimilarColumns As Integer, ByRef NumberUniqueObjects() As Integer, ByRef ObjectUniqueNames() As String) As Integer Implements cDetailing.GetSimilarColumnStacks
        Return Similar(ColumnStack(ColumnStackID), NumberSimilarColumns, NumberUniqueObjects, ObjectUniqueNames)
    End Function

    Private Shared Function Similar(ByVal d As DetailedBars, ByRef NumberSimilar As Integer, ByRef NumberUniqueObjects() As Integer, ByRef ObjectUniqueNames() As String) As Integer
        If d Is Nothing Then Return 1
        NumberSimilar = Count(d.SimilarNumberUniqueObjects)
        NumberUniqueObjects = Copy(d.SimilarNumberUniqueObjects)
        ObjectUniqueNames = Copy(d.SimilarObjectUniqueNames)
        Return 0
    End Function

    ''' <summary>
    ''' The bar GUIDs that the beam line or column stack with this ID holds under the similar
    ''' object's first unique name.
    ''' </summary>
    Private Function GuidData(Of T As DetailedBars)(ByVal items As List(Of T), ByVal ID As String, ByVal SimilarFirstUniqueID As String) As String()()
        If SimilarFirstUniqueID Is Nothing Then Return Nothing
        Return Held(items, Function(d) d.ID = ID AndAlso d.GuidData.ContainsKey(SimilarFirstUniqueID))?.GuidData(SimilarFirstUniqueID)
    End Function

    Public Function GetDetailedBeamLineGuidData(ByVal BeamLineID As String, ByVal SimilarFirstBeamUniqueID As String, ByRef LongitudinalABars() As String, ByRef LongitudinalBBars() As String, ByRef LongitudinalCBars() As String, ByRef LongitudinalDBars() As String, ByRef LongitudinalEBars() As String, ByRef LongitudinalFBars() As String, ByRef LongitudinalGBars() As String, ByRef LongitudinalHBars() As String, ByRef ZoneATies() As String, ByRef ZoneBTies() As String, ByRef ZoneCTies() As String) As Integer Implements cDetailing.GetDetailedBeamLineGuidData
        Dim data = GuidData(BeamLines, BeamLineID, SimilarFirstBeamUniqueID)
        If data Is Nothing Then Return 1
        LongitudinalABars = Copy(data(0))
        LongitudinalBBars = Copy(data(1))
        LongitudinalCBars = Copy(data(2))
        LongitudinalDBars = Copy(data(3))
        LongitudinalEBars = Copy(data(4))
        LongitudinalFBars = Copy(data(5))
        LongitudinalGBars = Copy(data(6))
        LongitudinalHBars = Copy(data(7))
        ZoneATies = Copy(data(8))
        ZoneBTies = Copy(data(9))
        ZoneCTies = Copy(data(10))
        Return 0
    End Function

    Public Function GetDetailedColumnStacks(ByRef NumberItems As Integer, ByRef ColumnStackIDs() As String) As Integer Implements cDetailing.GetDetailedColumnStacks
        If Not m_Detailed Then Return 1
        NumberItems = ColumnStacks.Count
        ColumnStackIDs = ColumnStacks.Select(Function(c) c.ID).ToArray()
        Return 0
    End Function

    Private Function ColumnStack(ByVal ColumnStackID As String) As ColumnStack
        Return Held(ColumnStacks, Function(c) c.ID = ColumnStackID)
    End Function

    Public Function GetDetailedColumnStackData(ByVal ColumnStackID As String, ByRef ObjectUniqueNames() As String, ByRef NumLongBarSets As Integer, ByRef NumLongBars() As Integer, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieZones As Integer, ByRef TieBarZones() As String, ByRef NumTieBars() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedColumnStackData
        Dim guids() As String = Nothing, horLegs() As Integer = Nothing
        Return GetDetailedColumnStackData_1(ColumnStackID, ObjectUniqueNames, NumLongBarSets, NumLongBars, guids, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieZones, TieBarZones, NumTieBars, horLegs, NumTieVertLegs, guids, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
    End Function

    Public Function GetDetailedColumnStackData_1(ByVal ColumnStackID As String, ByRef ObjectUniqueNames() As String, ByRef NumLongBarSets As Integer, ByRef NumLongBars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieZones As Integer, ByRef TieBarZones() As String, ByRef NumTieBars() As Integer, ByRef NumTieHorLegs() As Integer, ByRef NumTieVertLegs() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedColumnStackData_1
        Dim c = ColumnStack(ColumnStackID)
        If c Is Nothing Then Return 1
        NumTieHorLegs = Copy(c.NumTieHorLegs)
        NumTieVertLegs = Copy(c.NumTieVertLegs)
        Return ColumnStackData(c, ObjectUniqueNames, NumLongBarSets, NumLongBars, LongBarGUID, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieZones, TieBarZones, NumTieBars, TieBarGUID, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
    End Function

    Public Function GetDetailedColumnStackData_2(ByVal ColumnStackID As String, ByRef ObjectUniqueNames() As String, ByRef NumLongBarSets As Integer, ByRef NumLongBars() As Integer, ByRef NumLongR2Bars() As Integer, ByRef NumLongR3Bars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieZones As Integer, ByRef TieBarZone() As String, ByRef NumTieBars() As Integer, ByRef NumTieR2Legs() As Integer, ByRef NumTieR3Legs() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer Implements cDetailing.GetDetailedColumnStackData_2
        Dim c = ColumnStack(ColumnStackID)
        If c Is Nothing Then Return 1
        NumLongR2Bars = Copy(c.NumLongR2Bars)
        NumLongR3Bars = Copy(c.NumLongR3Bars)
        NumTieR2Legs = Copy(c.NumTieR2Legs)
        NumTieR3Legs = Copy(c.NumTieR3Legs)
        Return ColumnStackData(c, ObjectUniqueNames, NumLongBarSets, NumLongBars, LongBarGUID, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieZones, TieBarZone, NumTieBars, TieBarGUID, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
    End Function

    Private Shared Function ColumnStackData(ByVal c As ColumnStack, ByRef ObjectUniqueNames() As String, ByRef NumLongBarSets As Integer, ByRef NumLongBars() As Integer, ByRef LongBarGUID() As String, ByRef LongBarDiameter() As Double, ByRef LongBarNotation() As String, ByRef LongBarStartDist() As Double, ByRef LongBarStartBend() As Integer, ByRef LongBarEndBend() As Integer, ByRef LongBarLength() As Double, ByRef LongBarNumLayers() As Integer, ByRef NumTieZones As Integer, ByRef TieBarZones() As String, ByRef NumTieBars() As Integer, ByRef TieBarGUID() As String, ByRef TieBarDiameter() As Double, ByRef TieBarNotation() As String, ByRef TieBarStartDist() As Double, ByRef TieBarSpacing() As Double, ByRef TieBarType() As Integer) As Integer
        ObjectUniqueNames = Copy(c.ObjectUniqueNames)
        NumLongBarSets = Count(c.NumLongBars)
        NumTieZones = Count(c.TieBarZones)
        TieBarZones = Copy(c.TieBarZones)
        BarsData(c, NumLongBars, LongBarGUID, LongBarDiameter, LongBarNotation, LongBarStartDist, LongBarStartBend, LongBarEndBend, LongBarLength, LongBarNumLayers, NumTieBars, TieBarGUID, TieBarDiameter, TieBarNotation, TieBarStartDist, TieBarSpacing, TieBarType)
        Return 0
    End Function

    Public Function GetDetailedColumnStackGuidData(ByVal ColumnStackID As String, ByVal SimilarFirstColumnUniqueID As String, ByRef LongitudinalBars() As String, ByRef TiesA() As String, ByRef TiesB() As String, ByRef TiesC() As String) As Integer Implements cDetailing.GetDetailedColumnStackGuidData
        Dim data = GuidData(ColumnStacks, ColumnStackID, SimilarFirstColumnUniqueID)
        If data Is Nothing Then Return 1
        LongitudinalBars = Copy(data(0))
        TiesA = Copy(data(1))
        TiesB = Copy(data(2))
        TiesC = Copy(data(3))
        Return 0
    End Function

    ' SLABS

    Public Function GetDetailedSlabs(ByRef NumberItems As Integer, ByRef Names() As String, ByRef SlabElevations() As Double, ByRef GUIDs() As String) As Integer Implements cDetailing.GetDetailedSlabs
        If Not m_Detailed Then Return 1
        NumberItems = Slabs.Count
        Names = Slabs.Select(Function(s) s.Name).ToArray()
        SlabElevations = Slabs.Select(Function(s) s.Elevation).ToArray()
        GUIDs = Slabs.Select(Function(s) s.GUID).ToArray()
        Return 0
    End Function

    Private Function Slab(ByVal SlabName As String) As Slab
        Return Held(Slabs, Function(s) s.Name = SlabName)
    End Function

    Public Function GetSimilarSlabs(ByVal SlabName As String, ByRef NumberSimilarSlabs As Integer, ByRef Names() As String) As Integer Implements cDetailing.GetSimilarSlabs
        Dim s = Slab(SlabName)
        If s Is Nothing Then Return 1
        NumberSimilarSlabs = Count(s.SimilarSlabs)
        Names = Copy(s.SimilarSlabs)
        Return 0
    End Function

    Public Function GetDetailedSlabBotBarData(ByVal SlabName As String, ByRef NumData As Integer, ByRef Names() As String, ByRef NumBars() As Integer, ByRef BarDiameter() As Double, ByRef BarNotation() As String, ByRef BarMaterial() As String, ByRef StartX() As Double, ByRef StartY() As Double, ByRef StartZ() As Double, ByRef EndX() As Double, ByRef EndY() As Double, ByRef EndZ() As Double, ByRef WidthLeft() As Double, ByRef WidthRight() As Double, ByRef OffsetFromTop() As Double, ByRef OffsetFromBot() As Double, ByRef StartBarBend() As Integer, ByRef EndBarBend() As Integer, ByRef GUIDs() As String) As Integer Implements cDetailing.GetDetailedSlabBotBarData
        Dim stripNames() As String = Nothing, spanNos() As Integer = Nothing
        Return SlabBarData(Slab(SlabName)?.BotBars, NumData, Names, NumBars, BarDiameter, BarNotation, BarMaterial, StartX, StartY, StartZ, EndX, EndY, EndZ, WidthLeft, WidthRight, OffsetFromTop, OffsetFromBot, StartBarBend, EndBarBend, GUIDs, stripNames, spanNos)
    End Function

    Public Function GetDetailedSlabBotBarData_1(ByVal SlabName As String, ByRef NumData As Integer, ByRef Names() As String, ByRef NumBars() As Integer, ByRef BarDiameter() As Double, ByRef BarNotation() As String, ByRef BarMaterial() As String, ByRef StartX() As Double, ByRef StartY() As Double, ByRef StartZ() As Double, ByRef EndX() As Double, ByRef EndY() As Double, ByRef EndZ() As Double, ByRef WidthLeft() As Double, ByRef WidthRight() As Double, ByRef OffsetFromTop() As Double, ByRef OffsetFromBot() As Double, ByRef StartBarBend() As Integer, ByRef EndBarBend() As Integer, ByRef GUIDs() As String, ByRef StripNames() As String, ByRef SpanNos() As Integer) As Integer Implements cDetailing.GetDetailedSlabBotBarData_1
        Return SlabBarData(Slab(SlabName)?.BotBars, NumData, Names, NumBars, BarDiameter, BarNotation, BarMaterial, StartX, StartY, StartZ, EndX, EndY, EndZ, WidthLeft, WidthRight, OffsetFromTop, OffsetFromBot, StartBarBend, EndBarBend, GUIDs, StripNames, SpanNos)
    End Function

    Public Function GetDetailedSlabTopBarData(ByVal SlabName As String, ByRef NumData As Integer, ByRef Names() As String, ByRef NumBars() As Integer, ByRef BarDiameter() As Double, ByRef BarNotation() As String, ByRef BarMaterial() As String, ByRef StartX() As Double, ByRef StartY() As Double, ByRef StartZ() As Double, ByRef EndX() As Double, ByRef EndY() As Double, ByRef EndZ() As Double, ByRef WidthLeft() As Double, ByRef WidthRight() As Double, ByRef OffsetFromTop() As Double, ByRef OffsetFromBot() As Double, ByRef StartBarBend() As Integer, ByRef EndBarBend() As Integer, ByRef GUIDs() As String) As Integer Implements cDetailing.GetDetailedSlabTopBarData
        Dim stripNames() As String = Nothing, spanNos() As Integer = Nothing
        Return SlabBarData(Slab(SlabName)?.TopBars, NumData, Names, NumBars, BarDiameter, BarNotation, BarMaterial, StartX, StartY, StartZ, EndX, EndY, EndZ, WidthLeft, WidthRight, OffsetFromTop, OffsetFromBot, StartBarBend, EndBarBend, GUIDs, stripNames, spanNos)
    End Function

    Public Function GetDetailedSlabTopBarData_1(ByVal SlabName As String, ByRef NumData As Integer, ByRef Names() As String, ByRef NumBars() As Integer, ByRef BarDiameter() As Double, ByRef BarNotation() As String, ByRef BarMaterial() As String, ByRef StartX() As Double, ByRef StartY() As Double, ByRef StartZ() As Double, ByRef EndX() As Double, ByRef EndY() As Double, ByRef EndZ() As Double, ByRef WidthLeft() As Double, ByRef WidthRight() As Double, ByRef OffsetFromTop() As Double, ByRef OffsetFromBot() As Double, ByRef StartBarBend() As Integer, ByRef EndBarBend() As Integer, ByRef GUIDs() As String, ByRef StripNames() As String, ByRef SpanNos() As Integer) As Integer Implements cDetailing.GetDetailedSlabTopBarData_1
        Return SlabBarData(Slab(SlabName)?.TopBars, NumData, Names, NumBars, BarDiameter, BarNotation, BarMaterial, StartX, StartY, StartZ, EndX, EndY, EndZ, WidthLeft, WidthRight, OffsetFromTop, OffsetFromBot, StartBarBend, EndBarBend, GUIDs, StripNames, SpanNos)
    End Function

    Private Shared Function SlabBarData(ByVal bars As SlabBars, ByRef NumData As Integer, ByRef Names() As String, ByRef NumBars() As Integer, ByRef BarDiameter() As Double, ByRef BarNotation() As String, ByRef BarMaterial() As String, ByRef StartX() As Double, ByRef StartY() As Double, ByRef StartZ() As Double, ByRef EndX() As Double, ByRef EndY() As Double, ByRef EndZ() As Double, ByRef WidthLeft() As Double, ByRef WidthRight() As Double, ByRef OffsetFromTop() As Double, ByRef OffsetFromBot() As Double, ByRef StartBarBend() As Integer, ByRef EndBarBend() As Integer, ByRef GUIDs() As String, ByRef StripNames() As String, ByRef SpanNos() As Integer) As Integer
        If bars Is Nothing Then Return 1
        NumData = Count(bars.Names)
        Names = Copy(bars.Names)
        NumBars = Copy(bars.NumBars)
        BarDiameter = Copy(bars.BarDiameter)
        BarNotation = Copy(bars.BarNotation)
        BarMaterial = Copy(bars.BarMaterial)
        StartX = Copy(bars.StartX)
        StartY = Copy(bars.StartY)
        StartZ = Copy(bars.StartZ)
        EndX = Copy(bars.EndX)
        EndY = Copy(bars.EndY)
        EndZ = Copy(bars.EndZ)
        WidthLeft = Copy(bars.WidthLeft)
        WidthRight = Copy(bars.WidthRight)
        OffsetFromTop = Copy(bars.OffsetFromTop)
        OffsetFromBot = Copy(bars.OffsetFromBot)
        StartBarBend = Copy(bars.StartBarBend)
        EndBarBend = Copy(bars.EndBarBend)
        GUIDs = Copy(bars.GUIDs)
        StripNames = Copy(bars.StripNames)
        SpanNos = Copy(bars.SpanNos)
        Return 0
    End Function

    ' THE SLAB WALK BY INDEX

    Public Function GetNumberDetailedSlabs(ByRef NumberDetailingOutput As Integer) As Integer Implements cDetailing.GetNumberDetailedSlabs
        If Not m_Detailed Then Return 1
        NumberDetailingOutput = SlabOutputs.Count
        Return 0
    End Function

    Public Function GetDetailedSlab_OneDetailingOutputInfo(ByVal DetailingOutputIndex As Integer, ByRef Guid_ETABS As String, ByRef Floor As String, ByRef StoryNameETABS As String, ByRef LevelZ As Double, ByRef NumberStrips As Integer) As Integer Implements cDetailing.GetDetailedSlab_OneDetailingOutputInfo
        Dim o = Held(SlabOutputs, DetailingOutputIndex)
        If o Is Nothing Then Return 1
        Guid_ETABS = o.Guid_ETABS
        Floor = o.Floor
        StoryNameETABS = o.StoryNameETABS
        LevelZ = o.LevelZ
        NumberStrips = o.Strips.Count
        Return 0
    End Function

    Private Function Strip(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer) As SlabStrip
        Return Held(Held(SlabOutputs, DetailingOutputIndex)?.Strips, StripIndex)
    End Function

    Public Function GetOneDetailedSlab_OneDetailingOutput_StripInfo(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByRef Name As String, ByRef LayerName As String, ByRef StripType As String, ByRef NumberRegions As Integer) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_StripInfo
        Dim s = Strip(DetailingOutputIndex, StripIndex)
        If s Is Nothing Then Return 1
        Name = s.Name
        LayerName = s.LayerName
        StripType = s.StripType
        NumberRegions = s.Regions.Count
        Return 0
    End Function

    Public Function GetOneDetailedSlab_OneDetailingOutput_StripGUID(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByRef GUID_ETABS As String) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_StripGUID
        Dim s = Strip(DetailingOutputIndex, StripIndex)
        If s Is Nothing Then Return 1
        GUID_ETABS = s.GUID_ETABS
        Return 0
    End Function

    Private Function Region(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer) As SlabDetailingRegion
        Return Held(Strip(DetailingOutputIndex, StripIndex)?.Regions, DetailingRegionIndex)
    End Function

    Public Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegionInfo(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef NumberTopBars As Integer, ByRef NumberBottomBars As Integer) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegionInfo
        Dim r = Region(DetailingOutputIndex, StripIndex, DetailingRegionIndex)
        If r Is Nothing Then Return 1
        X1 = r.X1
        Y1 = r.Y1
        X2 = r.X2
        Y2 = r.Y2
        NumberTopBars = r.TopRebars.Count
        NumberBottomBars = r.BottomRebars.Count
        Return 0
    End Function

    Public Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebarInfo(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal TopRebarIndex As Integer, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef WidthRight As Double, ByRef WidthLeft As Double, ByRef Z As Double, ByRef ReqAst As Double, ByRef ProvAst As Double) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebarInfo
        Return RebarInfo(Held(Region(DetailingOutputIndex, StripIndex, DetailingRegionIndex)?.TopRebars, TopRebarIndex), X1, Y1, X2, Y2, WidthRight, WidthLeft, Z, ReqAst, ProvAst)
    End Function

    Public Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebarInfo(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal BottomRebarIndex As Integer, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef WidthRight As Double, ByRef WidthLeft As Double, ByRef Z As Double, ByRef ReqAst As Double, ByRef ProvAst As Double) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebarInfo
        Return RebarInfo(Held(Region(DetailingOutputIndex, StripIndex, DetailingRegionIndex)?.BottomRebars, BottomRebarIndex), X1, Y1, X2, Y2, WidthRight, WidthLeft, Z, ReqAst, ProvAst)
    End Function

    Private Shared Function RebarInfo(ByVal r As SlabRebar, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef WidthRight As Double, ByRef WidthLeft As Double, ByRef Z As Double, ByRef ReqAst As Double, ByRef ProvAst As Double) As Integer
        If r Is Nothing Then Return 1
        X1 = r.X1
        Y1 = r.Y1
        X2 = r.X2
        Y2 = r.Y2
        WidthRight = r.WidthRight
        WidthLeft = r.WidthLeft
        Z = r.Z
        ReqAst = r.ReqAst
        ProvAst = r.ProvAst
        Return 0
    End Function

    Public Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebar_Bar1Info(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal TopRebarIndex As Integer, ByRef GUID As String, ByRef PlaceCode As String, ByRef Dia As Double, ByRef Size As String, ByRef Number As Integer, ByRef StartDist As Double, ByRef EndDist As Double, ByRef StartBend As Integer, ByRef EndBend As Integer, ByRef Material As String) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebar_Bar1Info
        Return BarInfo(Held(Region(DetailingOutputIndex, StripIndex, DetailingRegionIndex)?.TopRebars, TopRebarIndex)?.Bar1, GUID, PlaceCode, Dia, Size, Number, StartDist, EndDist, StartBend, EndBend, Material)
    End Function

    Public Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebar_Bar2Info(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal TopRebarIndex As Integer, ByRef GUID As String, ByRef PlaceCode As String, ByRef Dia As Double, ByRef Size As String, ByRef Number As Integer, ByRef StartDist As Double, ByRef EndDist As Double, ByRef StartBend As Integer, ByRef EndBend As Integer, ByRef Material As String) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneTopRebar_Bar2Info
        Return BarInfo(Held(Region(DetailingOutputIndex, StripIndex, DetailingRegionIndex)?.TopRebars, TopRebarIndex)?.Bar2, GUID, PlaceCode, Dia, Size, Number, StartDist, EndDist, StartBend, EndBend, Material)
    End Function

    Public Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar1Info(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal BottomRebarIndex As Integer, ByRef GUID As String, ByRef PlaceCode As String, ByRef Dia As Double, ByRef Size As String, ByRef Number As Integer, ByRef StartDist As Double, ByRef EndDist As Double, ByRef StartBend As Integer, ByRef EndBend As Integer, ByRef Material As String) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar1Info
        Return BarInfo(Held(Region(DetailingOutputIndex, StripIndex, DetailingRegionIndex)?.BottomRebars, BottomRebarIndex)?.Bar1, GUID, PlaceCode, Dia, Size, Number, StartDist, EndDist, StartBend, EndBend, Material)
    End Function

    Public Function GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar2Info(ByVal DetailingOutputIndex As Integer, ByVal StripIndex As Integer, ByVal DetailingRegionIndex As Integer, ByVal BottomRebarIndex As Integer, ByRef GUID As String, ByRef PlaceCode As String, ByRef Dia As Double, ByRef Size As String, ByRef Number As Integer, ByRef StartDist As Double, ByRef EndDist As Double, ByRef StartBend As Integer, ByRef EndBend As Integer, ByRef Material As String) As Integer Implements cDetailing.GetOneDetailedSlab_OneDetailingOutput_OneStrip_OneDetailingRegion_OneBottomRebar_Bar2Info
        Return BarInfo(Held(Region(DetailingOutputIndex, StripIndex, DetailingRegionIndex)?.BottomRebars, BottomRebarIndex)?.Bar2, GUID, PlaceCode, Dia, Size, Number, StartDist, EndDist, StartBend, EndBend, Material)
    End Function

    Private Shared Function BarInfo(ByVal b As SlabBar, ByRef GUID As String, ByRef PlaceCode As String, ByRef Dia As Double, ByRef Size As String, ByRef Number As Integer, ByRef StartDist As Double, ByRef EndDist As Double, ByRef StartBend As Integer, ByRef EndBend As Integer, ByRef Material As String) As Integer
        If b Is Nothing Then Return 1
        GUID = b.GUID
        PlaceCode = b.PlaceCode
        Dia = b.Dia
        Size = b.Size
        Number = b.Number
        StartDist = b.StartDist
        EndDist = b.EndDist
        StartBend = b.StartBend
        EndBend = b.EndBend
        Material = b.Material
        Return 0
    End Function

    ' THE WALL WALK BY INDEX

    Public Function GetNumberDetailedWallStacks(ByRef NumberWallStacks As Integer) As Integer Implements cDetailing.GetNumberDetailedWallStacks
        If Not m_Detailed Then Return 1
        NumberWallStacks = WallStacks.Count
        Return 0
    End Function

    Public Function GetDetailed_OneWallStack(ByVal WallStackIndex As Integer, ByRef GUID As String, ByRef TowerID As Integer, ByRef NumberPiers As Integer, ByRef NumberSpandrels As Integer) As Integer Implements cDetailing.GetDetailed_OneWallStack
        Dim w = Held(WallStacks, WallStackIndex)
        If w Is Nothing Then Return 1
        GUID = w.GUID
        TowerID = w.TowerID
        NumberPiers = w.Piers.Count
        NumberSpandrels = w.Spandrels.Count
        Return 0
    End Function

    Public Function GetDetailedWall_OneWallStack_OnePierOutputInfo(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByRef StoryID As Integer, ByRef ETABSStoryName As String, ByRef NumberDesignLegs As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OnePierOutputInfo
        Dim p = Held(Held(WallStacks, WallStackIndex)?.Piers, PierIndex)
        If p Is Nothing Then Return 1
        StoryID = p.StoryID
        ETABSStoryName = p.ETABSStoryName
        NumberDesignLegs = p.DesignLegs.Count
        Return 0
    End Function

    Private Function DesignLeg(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer) As WallDesignLeg
        Return Held(Held(Held(WallStacks, WallStackIndex)?.Piers, PierIndex)?.DesignLegs, DesignLegIndex)
    End Function

    Public Function GetDetailedWall_OneWallStack_OnePier_OneDesignLegOutputInfo(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByRef GUID As String, ByRef PierLabel As String, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef ZLevel As Double, ByRef NumberVerticalBars As Integer, ByRef NumberHorizontalBars As Integer, ByRef TotalAreaObjects As Integer, ByRef AreaObjectNames() As String) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLegOutputInfo
        Dim d = DesignLeg(WallStackIndex, PierIndex, DesignLegIndex)
        If d Is Nothing Then Return 1
        GUID = d.GUID
        PierLabel = d.PierLabel
        x1 = d.x1
        y1 = d.y1
        z1 = d.z1
        x2 = d.x2
        y2 = d.y2
        z2 = d.z2
        ZLevel = d.ZLevel
        NumberVerticalBars = d.VerticalBars.Count
        NumberHorizontalBars = d.TieBars.Count
        TotalAreaObjects = Count(d.AreaObjectNames)
        AreaObjectNames = Copy(d.AreaObjectNames)
        Return 0
    End Function

    Public Function GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneVerticalBarInfo(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByVal VerticalBarIndex As Integer, ByRef GUID As String, ByRef BarSizeFirst_Dia As Double, ByRef BarSizeFirst_Area As Double, ByRef BarSizeFirst_Fy As Double, ByRef BarSizeFirst_Notation As String, ByRef BarSizeLast_Dia As Double, ByRef BarSizeLast_Area As Double, ByRef BarSizeLast_Fy As Double, ByRef BarSizeLast_Notation As String, ByRef BarSizeOthers_Dia As Double, ByRef BarSizeOthers_Area As Double, ByRef BarSizeOthers_Fy As Double, ByRef BarSizeOthers_Notation As String, ByRef Number As Integer, ByRef StartX As Double, ByRef StartY As Double, ByRef EndX As Double, ByRef EndY As Double, ByRef StartBarBend As Integer, ByRef EndBarBend As Integer, ByRef OffsetZ As Double, ByRef BarLength As Double, ByRef LocationCode As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneVerticalBarInfo
        Dim v = Held(DesignLeg(WallStackIndex, PierIndex, DesignLegIndex)?.VerticalBars, VerticalBarIndex)
        If v Is Nothing Then Return 1
        GUID = v.GUID
        SizeInfo(v.BarSizeFirst, BarSizeFirst_Dia, BarSizeFirst_Area, BarSizeFirst_Fy, BarSizeFirst_Notation)
        SizeInfo(v.BarSizeLast, BarSizeLast_Dia, BarSizeLast_Area, BarSizeLast_Fy, BarSizeLast_Notation)
        SizeInfo(v.BarSizeOthers, BarSizeOthers_Dia, BarSizeOthers_Area, BarSizeOthers_Fy, BarSizeOthers_Notation)
        Number = v.Number
        StartX = v.StartX
        StartY = v.StartY
        EndX = v.EndX
        EndY = v.EndY
        StartBarBend = v.StartBarBend
        EndBarBend = v.EndBarBend
        OffsetZ = v.OffsetZ
        BarLength = v.BarLength
        LocationCode = v.LocationCode
        Return 0
    End Function

    Private Shared Sub SizeInfo(ByVal s As BarSize, ByRef Dia As Double, ByRef Area As Double, ByRef Fy As Double, ByRef Notation As String)
        Dia = s.Dia
        Area = s.Area
        Fy = s.Fy
        Notation = s.Notation
    End Sub

    Private Function TieBar(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByVal TieBarIndex As Integer) As WallTieBar
        Return Held(DesignLeg(WallStackIndex, PierIndex, DesignLegIndex)?.TieBars, TieBarIndex)
    End Function

    Public Function GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBarInfo(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByVal TieBarIndex As Integer, ByRef GUID As String, ByRef BarSize_Dia As Double, ByRef BarSize_Area As Double, ByRef BarSize_Fy As Double, ByRef BarSize_Notation As String, ByRef Spacing As Double, ByRef StartZ As Double, ByRef EndZ As Double, ByRef TieShape As Integer, ByRef NumberOfTiePlines As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBarInfo
        Dim t = TieBar(WallStackIndex, PierIndex, DesignLegIndex, TieBarIndex)
        If t Is Nothing Then Return 1
        GUID = t.GUID
        SizeInfo(t.BarSize, BarSize_Dia, BarSize_Area, BarSize_Fy, BarSize_Notation)
        Spacing = t.Spacing
        StartZ = t.StartZ
        EndZ = t.EndZ
        TieShape = t.TieShape
        NumberOfTiePlines = t.TiePlines.Count
        Return 0
    End Function

    Public Function GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBar_OneTiePlineInfo(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByVal TieBarIndex As Integer, ByVal TiePLineIndex As Integer, ByRef Dia As Double, ByRef NumberPoints As Integer, ByRef ZoneLength As Double, ByRef LocationCode As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OnePier_OneDesignLeg_OneTieBar_OneTiePlineInfo
        Dim p = Held(TieBar(WallStackIndex, PierIndex, DesignLegIndex, TieBarIndex)?.TiePlines, TiePLineIndex)
        If p Is Nothing Then Return 1
        Dia = p.Dia
        NumberPoints = Count(p.X)
        ZoneLength = p.ZoneLength
        LocationCode = p.LocationCode
        Return 0
    End Function

    Public Function GetDetailedWall_OnePier_OneDesignLeg_OneTieBar_OneTiePline_OnePoint(ByVal WallStackIndex As Integer, ByVal PierIndex As Integer, ByVal DesignLegIndex As Integer, ByVal TieBarIndex As Integer, ByVal TiePLineIndex As Integer, ByVal TPLinePointIndex As Integer, ByRef X As Double, ByRef Y As Double, ByRef Z As Double) As Integer Implements cDetailing.GetDetailedWall_OnePier_OneDesignLeg_OneTieBar_OneTiePline_OnePoint
        Dim p = Held(TieBar(WallStackIndex, PierIndex, DesignLegIndex, TieBarIndex)?.TiePlines, TiePLineIndex)
        If p Is Nothing OrElse TPLinePointIndex < 0 OrElse TPLinePointIndex >= Count(p.X) Then Return 1
        X = p.X(TPLinePointIndex)
        Y = p.Y(TPLinePointIndex)
        Z = p.Z(TPLinePointIndex)
        Return 0
    End Function

    Private Function Spandrel(ByVal WallStackIndex As Integer, ByVal SpandrelIndex As Integer) As WallSpandrel
        Return Held(Held(WallStacks, WallStackIndex)?.Spandrels, SpandrelIndex)
    End Function

    Public Function GetDetailedWall_OneWallStack_OneSpandrelOutputInfo(ByVal WallStackIndex As Integer, ByVal SpandrelIndex As Integer, ByRef GUID As String, ByRef Name As String, ByRef Height As Double, ByRef Width As Double, ByRef Thickness As Double, ByRef CoverLongBar As Double, ByRef CoverStirrups As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef NumberLongBars As Integer, ByRef NumberStirrups As Integer, ByRef TotalAreaObjects As Integer, ByRef AreaObjectNames() As String) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OneSpandrelOutputInfo
        Dim s = Spandrel(WallStackIndex, SpandrelIndex)
        If s Is Nothing Then Return 1
        GUID = s.GUID
        Name = s.Name
        Height = s.Height
        Width = s.Width
        Thickness = s.Thickness
        CoverLongBar = s.CoverLongBar
        CoverStirrups = s.CoverStirrups
        x1 = s.x1
        y1 = s.y1
        z1 = s.z1
        x2 = s.x2
        y2 = s.y2
        z2 = s.z2
        NumberLongBars = s.LongBars.Count
        NumberStirrups = s.Stirrups.Count
        TotalAreaObjects = Count(s.AreaObjectNames)
        AreaObjectNames = Copy(s.AreaObjectNames)
        Return 0
    End Function

    Public Function GetDetailedWall_OneWallStack_OneSpandrel_OneLongBarInfo(ByVal WallStackIndex As Integer, ByVal SpandrelIndex As Integer, ByVal LongBarIndex As Integer, ByRef BarSize_Dia As Double, ByRef BarSize_Area As Double, ByRef BarSize_Fy As Double, ByRef BarSize_Notation As String, ByRef NumberPoints As Integer, ByRef X As Double(), ByRef Y As Double(), ByRef Z As Double(), ByRef StartType As Integer, ByRef EndType As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OneSpandrel_OneLongBarInfo
        Dim b = Held(Spandrel(WallStackIndex, SpandrelIndex)?.LongBars, LongBarIndex)
        If b Is Nothing Then Return 1
        SizeInfo(b.BarSize, BarSize_Dia, BarSize_Area, BarSize_Fy, BarSize_Notation)
        NumberPoints = Count(b.X)
        X = Copy(b.X)
        Y = Copy(b.Y)
        Z = Copy(b.Z)
        StartType = b.StartType
        EndType = b.EndType
        Return 0
    End Function

    Public Function GetDetailedWall_OneWallStack_OneSpandrel_OneStirrupsInfo(ByVal WallStackIndex As Integer, ByVal SpandrelIndex As Integer, ByVal StirrupsIndex As Integer, ByRef BarSize_Dia As Double, ByRef BarSize_Area As Double, ByRef BarSize_Fy As Double, ByRef BarSize_Notation As String, ByRef X1 As Double, ByRef X2 As Double, ByRef Spacing As Double, ByRef NumberLegs As Integer) As Integer Implements cDetailing.GetDetailedWall_OneWallStack_OneSpandrel_OneStirrupsInfo
        Dim s = Held(Spandrel(WallStackIndex, SpandrelIndex)?.Stirrups, StirrupsIndex)
        If s Is Nothing Then Return 1
        SizeInfo(s.BarSize, BarSize_Dia, BarSize_Area, BarSize_Fy, BarSize_Notation)
        X1 = s.X1
        X2 = s.X2
        Spacing = s.Spacing
        NumberLegs = s.NumberLegs
        Return 0
    End Function

    ' DESIGN REBAR OF FRAME OBJECTS

    Public Function GetBeamLongRebarData(ByVal Name As String, ByRef NumberRebarSets As Integer, ByRef BarSizeName() As String, ByRef BarArea() As Double, ByRef NumberBars() As Integer, ByRef Location() As String, ByRef ClearCover() As Double, ByRef StartCoord1() As Double, ByRef BarLength() As Double, ByRef BendingAngleStart() As Double, ByRef BendingAngleEnd() As Double, ByRef RebarSetGUID() As String) As Integer Implements cDetailing.GetBeamLongRebarData
        Dim r = Held(BeamLongRebars, Name)
        If r Is Nothing Then Return 1
        RebarSets(r, NumberRebarSets, BarSizeName, BarArea, Location, ClearCover, RebarSetGUID)
        NumberBars = Copy(r.NumberBars)
        StartCoord1 = Copy(r.StartCoord1)
        BarLength = Copy(r.BarLength)
        BendingAngleStart = Copy(r.BendingAngleStart)
        BendingAngleEnd = Copy(r.BendingAngleEnd)
        Return 0
    End Function

    Public Function GetBeamTieRebarData(ByVal Name As String, ByRef NumberRebarSets As Integer, ByRef BarSizeName() As String, ByRef BarArea() As Double, ByRef NumberLegs() As Double, ByRef Location() As String, ByRef ClearCover() As Double, ByRef StartCoord1() As Double, ByRef Spacing() As Double, ByRef Lengths() As Double, ByRef RebarSetGUID() As String) As Integer Implements cDetailing.GetBeamTieRebarData
        Dim r = Held(BeamTieRebars, Name)
        If r Is Nothing Then Return 1
        RebarSets(r, NumberRebarSets, BarSizeName, BarArea, Location, ClearCover, RebarSetGUID)
        NumberLegs = Copy(r.NumberLegs)
        StartCoord1 = Copy(r.StartCoord1)
        Spacing = Copy(r.Spacing)
        Lengths = Copy(r.Lengths)
        Return 0
    End Function

    Public Function GetColumnLongRebarData(ByVal Name As String, ByRef NumberRebarSets As Integer, ByRef BarSizeName() As String, ByRef BarArea() As Double, ByRef NumberCBars() As Integer, ByRef NumberR3Bars() As Integer, ByRef NumberR2Bars() As Integer, ByRef Location() As String, ByRef ClearCover() As Double, ByRef RebarSetGUID() As String) As Integer Implements cDetailing.GetColumnLongRebarData
        Dim r = Held(ColumnLongRebars, Name)
        If r Is Nothing Then Return 1
        RebarSets(r, NumberRebarSets, BarSizeName, BarArea, Location, ClearCover, RebarSetGUID)
        NumberCBars = Copy(r.NumberCBars)
        NumberR3Bars = Copy(r.NumberR3Bars)
        NumberR2Bars = Copy(r.NumberR2Bars)
        Return 0
    End Function

    Public Function GetColumnTieRebarData(ByVal Name As String, ByRef NumberRebarSets As Integer, ByRef BarSizeName() As String, ByRef BarArea() As Double, ByRef Pattern() As Integer, ByRef ConfineType() As Integer, ByRef NumberLegs2Dir() As Integer, ByRef NumberLegs3Dir() As Integer, ByRef Location() As String, ByRef ClearCover() As Double, ByRef StartCoord1() As Double, ByRef Spacing() As Double, ByRef Heights() As Double, ByRef RebarSetGUID() As String) As Integer Implements cDetailing.GetColumnTieRebarData
        Dim r = Held(ColumnTieRebars, Name)
        If r Is Nothing Then Return 1
        RebarSets(r, NumberRebarSets, BarSizeName, BarArea, Location, ClearCover, RebarSetGUID)
        Pattern = Copy(r.Pattern)
        ConfineType = Copy(r.ConfineType)
        NumberLegs2Dir = Copy(r.NumberLegs2Dir)
        NumberLegs3Dir = Copy(r.NumberLegs3Dir)
        StartCoord1 = Copy(r.StartCoord1)
        Spacing = Copy(r.Spacing)
        Heights = Copy(r.Heights)
        Return 0
    End Function

    ''' <summary>
    ''' The outputs that the four design rebar queries share.
    ''' </summary>
    Private Shared Sub RebarSets(ByVal r As FrameRebar, ByRef NumberRebarSets As Integer, ByRef BarSizeName() As String, ByRef BarArea() As Double, ByRef Location() As String, ByRef ClearCover() As Double, ByRef RebarSetGUID() As String)
        NumberRebarSets = Count(r.BarSizeName)
        BarSizeName = Copy(r.BarSizeName)
        BarArea = Copy(r.BarArea)
        Location = Copy(r.Location)
        ClearCover = Copy(r.ClearCover)
        RebarSetGUID = Copy(r.RebarSetGUID)
    End Sub

End Class
