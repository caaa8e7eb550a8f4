Option Strict On
Option Explicit On

' The model that HostDetailing, the stand-in for the host program's detailing object, answers from.
' Its caller fills these plain classes; each field carries the name of the output it is handed back
' in, and each count that a call returns is the length of the array or list it counts.

''' <summary>
''' The longitudinal and tie bars of a beam line or column stack, one entry per bar set or tie zone,
''' its similar objects and its bar GUIDs by the unique name of a similar object's first member.
''' </summary>
Public MustInherit Class DetailedBars
    Public ID As String
    Public ObjectUniqueNames() As String
    Public NumLongBars() As Integer
    Public LongBarGUID() As String
    Public LongBarDiameter() As Double
    Public LongBarNotation() As String
    Public LongBarStartDist() As Double
    Public LongBarStartBend() As Integer
    Public LongBarEndBend() As Integer
    Public LongBarLength() As Double
    Public LongBarNumLayers() As Integer
    Public NumTieBars() As Integer
    Public NumTieVertLegs() As Integer
    Public TieBarGUID() As String
    Public TieBarDiameter() As Double
    Public TieBarNotation() As String
    Public TieBarStartDist() As Double
    Public TieBarSpacing() As Double
    Public TieBarType() As Integer
    Public SimilarNumberUniqueObjects() As Integer
    Public SimilarObjectUniqueNames() As String
    Public ReadOnly GuidData As New Dictionary(Of String, String()())
End Class

''' <summary>
''' GuidData holds eleven arrays: LongitudinalA to H bars, then ZoneA to C ties.
''' </summary>
Public Class BeamLine
    Inherits DetailedBars
    Public TowerName As String
    Public StoryName As String
    Public SpanLength() As Double
End Class

''' <summary>
''' GuidData holds four arrays: LongitudinalBars, then TiesA to C.
''' </summary>
Public Class ColumnStack
    Inherits DetailedBars
    Public NumLongR2Bars() As Integer
    Public NumLongR3Bars() As Integer
    Public TieBarZones() As String
    Public NumTieHorLegs() As Integer
    Public NumTieR2Legs() As Integer
    Public NumTieR3Legs() As Integer
End Class

Public Class Slab
    Public Name As String
    Public Elevation As Double
    Public GUID As String
    Public TopBars As New SlabBars
    Public BotBars As New SlabBars
    Public SimilarSlabs() As String
End Class

Public Class SlabBars
    Public Names() As String
    Public NumBars() As Integer
    Public BarDiameter() As Double
    Public BarNotation() As String
    Public BarMaterial() As String
    Public StartX() As Double
    Public StartY() As Double
    Public StartZ() As Double
    Public EndX() As Double
    Public EndY() As Double
    Public EndZ() As Double
    Public WidthLeft() As Double
    Public WidthRight() As Double
    Public OffsetFromTop() As Double
    Public OffsetFromBot() As Double
    Public StartBarBend() As Integer
    Public EndBarBend() As Integer
    Public GUIDs() As String
    Public StripNames() As String
    Public SpanNos() As Integer
End Class

Public Class SlabDetailingOutput
    Public Guid_ETABS As String
    Public Floor As String
    Public StoryNameETABS As String
    Public LevelZ As Double
    Public ReadOnly Strips As New List(Of SlabStrip)
End Class

Public Class SlabStrip
    Public Name As String
    Public LayerName As String
    Public StripType As String
    Public GUID_ETABS As String
    Public ReadOnly Regions As New List(Of SlabDetailingRegion)
End Class

Public Class SlabDetailingRegion
    Public X1, Y1, X2, Y2 As Double
    Public ReadOnly TopRebars As New List(Of SlabRebar)
    Public ReadOnly BottomRebars As New List(Of SlabRebar)
End Class

Public Class SlabRebar
    Public X1, Y1, X2, Y2, WidthRight, WidthLeft, Z, ReqAst, ProvAst As Double
    Public Bar1 As New SlabBar
    Public Bar2 As New SlabBar
End Class

Public Class SlabBar
    Public GUID, PlaceCode, Size, Material As String
    Public Dia, StartDist, EndDist As Double
    Public Number, StartBend, EndBend As Integer
End Class

Public Class WallStack
    Public GUID As String
    Public TowerID As Integer
    Public ReadOnly Piers As New List(Of WallPier)
    Public ReadOnly Spandrels As New List(Of WallSpandrel)
End Class

Public Class WallPier
    Public StoryID As Integer
    Public ETABSStoryName As String
    Public ReadOnly DesignLegs As New List(Of WallDesignLeg)
End Class

''' <summary>
''' NumberHorizontalBars is the number of its tie bars.
''' </summary>
Public Class WallDesignLeg
    Public GUID, PierLabel As String
    Public x1, y1, z1, x2, y2, z2, ZLevel As Double
    Public AreaObjectNames() As String
    Public ReadOnly VerticalBars As New List(Of WallVerticalBar)
    Public ReadOnly TieBars As New List(Of WallTieBar)
End Class

Public Class BarSize
    Public Dia, Area, Fy As Double
    Public Notation As String
End Class

Public Class WallVerticalBar
    Public GUID As String
    Public BarSizeFirst As New BarSize
    Public BarSizeLast As New BarSize
    Public BarSizeOthers As New BarSize
    Public Number, StartBarBend, EndBarBend, LocationCode As Integer
    Public StartX, StartY, EndX, EndY, OffsetZ, BarLength As Double
End Class

Public Class WallTieBar
    Public GUID As String
    Public BarSize As New BarSize
    Public Spacing, StartZ, EndZ As Double
    Public TieShape As Integer
    Public ReadOnly TiePlines As New List(Of WallTiePline)
End Class

''' <summary>
''' Its points are X(i), Y(i) and Z(i).
''' </summary>
Public Class WallTiePline
    Public Dia, ZoneLength As Double
    Public LocationCode As Integer
    Public X(), Y(), Z() As Double
End Class

Public Class WallSpandrel
    Public GUID, Name As String
    Public Height, Width, Thickness, CoverLongBar, CoverStirrups As Double
    Public x1, y1, z1, x2, y2, z2 As Double
    Public AreaObjectNames() As String
    Public ReadOnly LongBars As New List(Of SpandrelLongBar)
    Public ReadOnly Stirrups As New List(Of SpandrelStirrups)
End Class

Public Class SpandrelLongBar
    Public BarSize As New BarSize
    Public X(), Y(), Z() As Double
    Public StartType, EndType As Integer
End Class

Public Class SpandrelStirrups
    Public BarSize As New BarSize
    Public X1, X2, Spacing As Double
    Public NumberLegs As Integer
End Class

''' <summary>
''' The design rebar sets of one frame object for one of the four design rebar queries, one entry
''' per set; the query reads the fields that its outputs name.
''' </summary>
Public Class FrameRebar
    Public BarSizeName() As String
    Public BarArea() As Double
    Public NumberBars() As Integer
    Public NumberLegs() As Double
    Public NumberCBars(), NumberR3Bars(), NumberR2Bars() As Integer
    Public Pattern(), ConfineType(), NumberLegs2Dir(), NumberLegs3Dir() As Integer
    Public Location() As String
    Public ClearCover() As Double
    Public StartCoord1() As Double
    Public BarLength() As Double
    Public BendingAngleStart(), BendingAngleEnd() As Double
    Public Spacing() As Double
    Public Lengths() As Double
    Public Heights() As Double
    Public RebarSetGUID() As String
End Class
