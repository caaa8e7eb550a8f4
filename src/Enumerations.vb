' Defines the enumerations that a COM-visible interface uses to exchange choices as plain
' integers: deck and section kinds, force units, design and response selectors, item scopes and
' hinge settings. Each enum carries a fixed Guid and each member a DispId, so the underlying
' values and these identifiers act as a contract with COM callers and should not change once in
' use. The DispIds always start at 1, while the underlying values start at 0 in some enums and at
' 1 in others. The two numbers therefore match only in the enums that start at 1 and run one apart
' in the rest. New members belong at the end of an enum, continuing both sequences, so no existing
' value moves.
Imports System.Runtime.InteropServices

''' <summary>
''' Values start at 1, so a default-initialized eDeckType variable holds 0, which names no member;
''' code receiving one should check it was actually set.
''' </summary>
<Guid("BAC5FDFF-4323-44DA-B41F-44F585E1CE90")>
Public Enum eDeckType
    <DispId(1)> Filled = 1
    <DispId(2)> Unfilled = 2
    <DispId(3)> SolidSlab = 3
End Enum

''' <summary>
''' Other is an ordinary member with value 5; nothing maps unknown integers to it, so an
''' out-of-range integer cast to this type stays out of range rather than becoming Other.
''' </summary>
<Guid("271E9D68-BCE1-4F2A-81ED-C062D7D3D3F3")>
Public Enum eDesignActionType
    <DispId(1)> NonComposite = 1
    <DispId(2)> ShortTermComposite = 2
    <DispId(3)> LongTermComposite = 3
    <DispId(4)> Staged = 4
    <DispId(5)> Other = 5
End Enum

''' <summary>
''' Like eDeckType, there is no member for 0, so the default value of a variable of this type is not
''' one of the three options.
''' </summary>
<Guid("C837C2B4-6ECA-419F-A196-F506ADB8D33C")>
Public Enum eDiaphragmOption
    <DispId(1)> Disconnect = 1
    <DispId(2)> FromShellObject = 2
    <DispId(3)> DefinedDiaphragm = 3
End Enum

''' <summary>
''' TextFile (1) and DBTablesText (4) are separate choices with different values even though both
''' names mention text, so they cannot be swapped for each other.
''' </summary>
<Guid("D08385BD-F034-4AC3-98ED-2D41ABF5EFEA")>
Public Enum eFileTypeIO
    <DispId(1)> TextFile = 1
    <DispId(2)> DBTablesExcel = 2
    <DispId(3)> DBTablesAccess = 3
    <DispId(4)> DBTablesText = 4
    <DispId(5)> DBTablesXML = 5
End Enum

''' <summary>
''' NotApplicable = 0 makes a default-initialized variable mean no unit rather than a real one.
''' Values run 0 to 6 and DispIds 1 to 7, so kN has value 4 but DispId 5.
''' </summary>
<Guid("6E2FE981-F729-40F2-A46D-CC5E4CD09412")>
Public Enum eForce
    <DispId(1)> NotApplicable = 0
    <DispId(2)> lb = 1
    <DispId(3)> kip = 2
    <DispId(4)> N = 3
    <DispId(5)> kN = 4
    <DispId(6)> kgf = 5
    <DispId(7)> tonf = 6
End Enum

''' <summary>
''' Null is an ordinary member with value 4, not Nothing; an enum is a value type, so a variable of
''' this type is never Nothing and defaults to 0, which names no member.
''' </summary>
<Guid("ABB2F471-706B-4681-8B47-C5577E9934F3")>
Public Enum eFrameDesignOrientation
    <DispId(1)> Column = 1
    <DispId(2)> Beam = 2
    <DispId(3)> Brace = 3
    <DispId(4)> Null = 4
    <DispId(5)> Other = 5
End Enum

''' <summary>
''' Values run without gaps from 1 to 47 and each DispId equals its value. An integer outside that
''' range can still be cast to this type, so Enum.IsDefined is needed to reject it.
''' </summary>
<Guid("9517087F-1391-470B-BB85-A199E9478ACC")>
Public Enum eFramePropType
    <DispId(1)> I = 1
    <DispId(2)> Channel = 2
    <DispId(3)> T = 3
    <DispId(4)> Angle = 4
    <DispId(5)> DblAngle = 5
    <DispId(6)> Box = 6
    <DispId(7)> Pipe = 7
    <DispId(8)> Rectangular = 8
    <DispId(9)> Circle = 9
    <DispId(10)> General = 10
    <DispId(11)> DbChannel = 11
    <DispId(12)> Auto = 12
    <DispId(13)> SD = 13
    <DispId(14)> Variable = 14
    <DispId(15)> Joist = 15
    <DispId(16)> Bridge = 16
    <DispId(17)> Cold_C = 17
    <DispId(18)> Cold_2C = 18
    <DispId(19)> Cold_Z = 19
    <DispId(20)> Cold_L = 20
    <DispId(21)> Cold_2L = 21
    <DispId(22)> Cold_Hat = 22
    <DispId(23)> BuiltupICoverplate = 23
    <DispId(24)> PCCGirderI = 24
    <DispId(25)> PCCGirderU = 25
    <DispId(26)> BuiltupIHybrid = 26
    <DispId(27)> BuiltupUHybrid = 27
    <DispId(28)> Concrete_L = 28
    <DispId(29)> FilledTube = 29
    <DispId(30)> FilledPipe = 30
    <DispId(31)> EncasedRectangle = 31
    <DispId(32)> EncasedCircle = 32
    <DispId(33)> BucklingRestrainedBrace = 33
    <DispId(34)> CoreBrace_BRB = 34
    <DispId(35)> ConcreteTee = 35
    <DispId(36)> ConcreteBox = 36
    <DispId(37)> ConcretePipe = 37
    <DispId(38)> ConcreteCross = 38
    <DispId(39)> SteelPlate = 39
    <DispId(40)> SteelRod = 40
    <DispId(41)> PCCGirderSuperT = 41
    <DispId(42)> Cold_Box = 42
    <DispId(43)> Cold_I = 43
    <DispId(44)> Cold_Pipe = 44
    <DispId(45)> Cold_T = 45
    <DispId(46)> Trapezoidal = 46
    <DispId(47)> PCCGirderBox = 47
End Enum

''' <summary>
''' LoadCase is 0, so an unassigned variable of this type silently selects LoadCase rather than
''' signalling that no choice was made.
''' </summary>
<Guid("EA4F430F-BFE6-41A9-B1A9-9A9B93C283E0")>
Public Enum eCNameType
    <DispId(1)> LoadCase = 0
    <DispId(2)> LoadCombo = 1
End Enum

''' <summary>
''' Values are consecutive and the enum has no Flags attribute, so they are single choices, not
''' bits: 1 Or 2 gives 3, which is Beam, not a mix of the first two.
''' </summary>
<System.Runtime.InteropServices.Guid("CDCE805D-6548-469C-9A29-2F58F3F0CA10")>
Public Enum eBridgeResponsePart
    <DispId(1)> Entire_Bridge_Section = 1
    <DispId(2)> Girder = 2
    <DispId(3)> Beam = 3
    <DispId(4)> Web = 4
    <DispId(5)> Slab = 5
    <DispId(6)> All_Girders = 6
    <DispId(7)> All_Beams = 7
    <DispId(8)> All_Webs = 8
    <DispId(9)> All_Slabs = 9
    <DispId(10)> Entire_Section_Plus_All_Girders = 10
End Enum

''' <summary>
''' Values 1 to 6 with DispIds equal to them; 0 names no member.
''' </summary>
<System.Runtime.InteropServices.Guid("EFA08120-5891-4E30-800C-E59054CBFDD6")>
Public Enum eBridgeResponseForce
    <DispId(1)> Axial_Force_P = 1
    <DispId(2)> Shear_Vertical_V2 = 2
    <DispId(3)> Shear_Horizontal_V3 = 3
    <DispId(4)> Torsion_T = 4
    <DispId(5)> Moment_About_Vertical_Axis_M2 = 5
    <DispId(6)> Moment_About_Horizontal_Axis_M3 = 6
End Enum

''' <summary>
''' Values start at 0, so Vertical_Displacement is the default. Each DispId is one higher, so
''' Avg_Longitudinal_Rotation is value 4 with DispId 5.
''' </summary>
<System.Runtime.InteropServices.Guid("3A00878D-412F-4F5B-8AD6-9B86F4D13C7A")>
Public Enum eBridgeResponseDisplDOF
    <DispId(1)> Vertical_Displacement = 0
    <DispId(2)> Transverse_Displacement = 1
    <DispId(3)> Longitudinal_Displacement = 2
    <DispId(4)> Longitudinal_Rotation = 3
    <DispId(5)> Avg_Longitudinal_Rotation = 4
End Enum

''' <summary>
''' Ten locations valued 0 to 9; Slab_Center is value 9 with DispId 10, and Web_Top, at 0, is what
''' an unassigned variable holds.
''' </summary>
<System.Runtime.InteropServices.Guid("8FAFBDFB-5112-46D8-B637-5E0971F12D37")>
Public Enum eBridgeResponseDisplLoc
    <DispId(1)> Web_Top = 0
    <DispId(2)> Web_Bottom = 1
    <DispId(3)> Web = 2
    <DispId(4)> Left_Web_Top = 3
    <DispId(5)> Left_Web_Bottom = 4
    <DispId(6)> Left_Web = 5
    <DispId(7)> Right_Web_Top = 6
    <DispId(8)> Right_Web_Bottom = 7
    <DispId(9)> Right_Web = 8
    <DispId(10)> Slab_Center = 9
End Enum

''' <summary>
''' Values run 0 to 25 and DispIds one ahead, so S11_Lateral_Bending_Bot is value 25 with DispId 26;
''' code that stores the integer must use the value, not the DispId.
''' </summary>
<System.Runtime.InteropServices.Guid("3AD07FCF-1F8B-4A7D-A25D-91A3D1D2AE56")>
Public Enum eBridgeResponseStress
    <DispId(1)> S11_Longitudinal_Top_Left = 0
    <DispId(2)> S11_Longitudinal_Top_Center = 1
    <DispId(3)> S11_Longitudinal_Top_Right = 2
    <DispId(4)> S11_Longitudinal_Top_Beam_Center = 3
    <DispId(5)> S11_Longitudinal_Top_Envelope = 4
    <DispId(6)> S11_Longitudinal_Top_ULeft_Left = 5
    <DispId(7)> S11_Longitudinal_Top_ULeft_Center = 6
    <DispId(8)> S11_Longitudinal_Top_ULeft_Right = 7
    <DispId(9)> S11_Longitudinal_Top_ULeft_Envelope = 8
    <DispId(10)> S11_Longitudinal_Top_URight_Left = 9
    <DispId(11)> S11_Longitudinal_Top_URight_Center = 10
    <DispId(12)> S11_Longitudinal_Top_URight_Right = 11
    <DispId(13)> S11_Longitudinal_Top_URight_Envelope = 12
    <DispId(14)> S11_Longitudinal_Bot_Left = 13
    <DispId(15)> S11_Longitudinal_Bot_Center = 14
    <DispId(16)> S11_Longitudinal_Bot_Right = 15
    <DispId(17)> S11_Longitudinal_Bot_Beam_Left = 16
    <DispId(18)> S11_Longitudinal_Bot_Beam_Right = 17
    <DispId(19)> S11_Longitudinal_Bot_Envelope = 18
    <DispId(20)> S11_Longitudinal_Top_Bot_Left = 19
    <DispId(21)> S11_Longitudinal_Top_Bot_Center = 20
    <DispId(22)> S11_Longitudinal_Top_Bot_Right = 21
    <DispId(23)> S11_Lateral_Bending_Top = 22
    <DispId(24)> S11_Lateral_Bending_Top_ULeft = 23
    <DispId(25)> S11_Lateral_Bending_Top_URight = 24
    <DispId(26)> S11_Lateral_Bending_Bot = 25
End Enum

''' <summary>
''' Blank lines only group related members; the values run from 0 to 96 without gaps across every
''' group, and each DispId stays one ahead.
''' </summary>
<System.Runtime.InteropServices.Guid("30D63FC4-0F48-462A-87AA-665573D098F8")>
Public Enum eBridgeResponseDesignRating
    <DispId(1)> S11_Longitudinal_Top_Left = 0
    <DispId(2)> S11_Longitudinal_Top_Center = 1
    <DispId(3)> S11_Longitudinal_Top_Right = 2
    <DispId(4)> S11_Longitudinal_Top_Envelope = 3

    <DispId(5)> S11_Longitudinal_Slab_Top_Left = 4
    <DispId(6)> S11_Longitudinal_Slab_Top_Center = 5
    <DispId(7)> S11_Longitudinal_Slab_Top_Beam_Center = 6
    <DispId(8)> S11_Longitudinal_Slab_Top_Right = 7
    <DispId(9)> S11_Longitudinal_Slab_Top_Envelope = 8

    <DispId(10)> S11_Longitudinal_Beam_Top_Left = 9
    <DispId(11)> S11_Longitudinal_Beam_Top_Center = 10
    <DispId(12)> S11_Longitudinal_Beam_Top_Right = 11
    <DispId(13)> S11_Longitudinal_Beam_Top_Envelope = 12

    <DispId(14)> S11_Longitudinal_Bot_Left = 13
    <DispId(15)> S11_Longitudinal_Bot_Left_Corner = 14
    <DispId(16)> S11_Longitudinal_Bot_Center = 15
    <DispId(17)> S11_Longitudinal_Bot_Right = 16
    <DispId(18)> S11_Longitudinal_Bot_Right_Corner = 17
    <DispId(19)> S11_Longitudinal_Bot_Envelope = 18

    <DispId(20)> S11_Longitudinal_Girder_Bot_Left = 19
    <DispId(21)> S11_Longitudinal_Girder_Bot_Right = 20
    <DispId(22)> S11_Longitudinal_Girder_Bot_Envelope = 21

    <DispId(23)> S11_Longitudinal_Slab_Bot_Left = 22
    <DispId(24)> S11_Longitudinal_Slab_Bot_Beam_Left = 23
    <DispId(25)> S11_Longitudinal_Slab_Bot_Beam_Center = 24
    <DispId(26)> S11_Longitudinal_Slab_Bot_Beam_Right = 25
    <DispId(27)> S11_Longitudinal_Slab_Bot_Center = 26
    <DispId(28)> S11_Longitudinal_Slab_Bot_Right = 27
    <DispId(29)> S11_Longitudinal_Slab_Bot_Envelope = 28

    <DispId(30)> S11_Longitudinal_Beam_Bot_Left = 29
    <DispId(31)> S11_Longitudinal_Beam_Bot_Center = 30
    <DispId(32)> S11_Longitudinal_Beam_Bot_Right = 31
    <DispId(33)> S11_Longitudinal_Beam_Bot_Envelope = 32

    ''' <summary>
    ''' Numbering continues at 33 straight after the last S11 member at 32, so these members depend
    ''' on the position of everything above them only through their explicit values.
    ''' </summary>
    <DispId(34)> Design_Shear_Demand_Concrete_Shear_Capacity_Ratio = 33
    <DispId(35)> Design_Shear_Controlling_Shear_DC_Ratio = 34
    <DispId(36)> Design_Shear_Controlling_Torsion_DC_Ratio = 35
    <DispId(37)> Design_Shear_Required_Extra_Shear_Rebar_Area_PerL = 36
    <DispId(38)> Design_Shear_Required_Extra_Longit_Rebar_Area = 37
    <DispId(39)> Design_Shear_Required_Extra_Longit_Rebar_Area_For_Torsion = 38
    <DispId(40)> Design_Shear_Required_Extra_Longit_Rebar_Area_Bot_Slab = 39
    <DispId(41)> Design_Shear_Required_Extra_Longit_Rebar_Area_Top_Slab = 40
    <DispId(42)> Design_Shear_Required_Extra_Longit_Rebar_Area_Slab = 41
    <DispId(43)> Design_Shear_Required_Extra_Longit_Rebar_Area_Beam = 42

    <DispId(44)> Design_Shear_Controlling_DC_Ratio = 43
    <DispId(45)> Design_Shear_Rebar_Area_PerL = 44
    <DispId(46)> Design_Shear_Longit_Rebar_Area = 45
    <DispId(47)> Design_Shear_Longit_Rebar_Area_Bot_Slab = 46
    <DispId(48)> Design_Shear_Longit_Rebar_Area_Top_Slab = 47
    <DispId(49)> Design_Shear_Longit_Rebar_Area_Bot_Flange = 48
    <DispId(50)> Design_Shear_Longit_Rebar_Area_Slab = 49
    <DispId(51)> Design_Shear_Longit_Rebar_Area_Beam = 50
    <DispId(52)> Design_Shear_Longit_Torsional_Rebar_Area_PerL = 51
    <DispId(53)> Design_Shear_Torsion_Rebar_Area_PerL = 52
    <DispId(54)> Design_Shear_Torsion_Plus_Shear_Rebar_Area_PerL = 53

    <DispId(55)> Design_Crack_Top_Crack_Width = 54
    <DispId(56)> Design_Crack_Bot_Crack_Width = 55
    <DispId(57)> Design_Crack_Top_Bot_Crack_Widths = 56

    <DispId(58)> Design_Principal_Stress_Envelope = 57
    <DispId(59)> Design_Principal_Stress_Web_Top = 58
    <DispId(60)> Design_Principal_Stress_Web_Bot = 59
    <DispId(61)> Design_Principal_Stress_Beam_Web_Top = 60
    <DispId(62)> Design_Principal_Stress_Beam_Web_Bot = 61
    <DispId(63)> Design_Principal_Stress_Neutral_Axis = 62

    <DispId(64)> Design_Tendon_Stress_Controlling_DC_Ratio = 63
    <DispId(65)> Design_Flexure_Moment_About_Horizontal_Axis_M3 = 64
    <DispId(66)> Design_Strength_DC_Ratio_Positive_Moment = 65
    <DispId(67)> Design_Strength_DC_Ratio_Negative_Moment = 66
    <DispId(68)> Design_Strength_DC_Ratio_Shear = 67
    <DispId(69)> Design_Strength_DC_Ratio_Net_Section_Fracture_Pos = 68
    <DispId(70)> Design_Strength_DC_Ratio_Net_Section_Fracture_Neg = 69
    <DispId(71)> Design_Strength_DC_Ratio_FlexureShearInteract_Pos = 70
    <DispId(72)> Design_Strength_DC_Ratio_FlexureShearInteract_Neg = 71
    <DispId(73)> Design_Strength_Total_Nominal_Shear_Force_6_10_10_4_2 = 72

    <DispId(74)> Design_Fatigue_Top_Flange_Tensile_Stress_Range_Without_FLB = 73
    <DispId(75)> Design_Fatigue_Bot_Flange_Tensile_Stress_Range_Without_FLB = 74
    <DispId(76)> Design_Fatigue_Bot_Flange_Lateral_Bending_Stress_Range = 75
    <DispId(77)> Design_Fatigue_DC_Ratio_Web_Shear = 76


    ''' <summary>
    ''' Because every value is written out, a member inserted between groups needs a number not used
    ''' anywhere else. Reusing one such as 77 would give two names the same value, and an integer
    ''' from a caller could no longer tell them apart.
    ''' </summary>
    <DispId(78)> Rating_Shear = 77
    <DispId(79)> Rating_Shear_Factored_Shear_Resistance = 78
    <DispId(80)> Rating_Shear_Factored_Shear_Resistance_UVr = 79
    <DispId(81)> Rating_Shear_Live_load_Capacity_Factor_F = 80
    <DispId(82)> Rating_Flexure = 81
    <DispId(83)> Rating_Flexure_Factored_Moment_Resistance = 82
    <DispId(84)> Rating_Flexure_Factored_Moment_Resistance_UMr = 83
    <DispId(85)> Rating_Flexure_Live_load_Capacity_Factor_F = 84
    <DispId(86)> Rating_Strength_Shear_Rating = 85
    <DispId(87)> Rating_Strength_Flexure_Rating = 86
    <DispId(88)> Rating_Strength_Live_load_Capacity_Factor_F_Moment_M3 = 87
    <DispId(89)> Rating_Strength_Live_load_Capacity_Factor_F_Shear_V2 = 88
    <DispId(90)> Rating_Service_Flexure_Rating = 89
    <DispId(91)> Rating_MinRebar_Min_Of_Abs_1_2Mcr_And_Abs_1_33Mu_For_Pos = 90
    <DispId(92)> Rating_MinRebar_Min_Of_Abs_1_2Mcr_And_Abs_1_33Mu_For_Neg = 91
    <DispId(93)> Rating_MinRebar_Flexure_Rating = 92

    <DispId(94)> Rating_Service = 93
    <DispId(95)> Rating_ASM_Rating = 94
    <DispId(96)> Rating_LFM_Strength_Rating = 95
    <DispId(97)> Rating_LFM_Service_Rating = 96
End Enum

''' <summary>
''' Five categories valued 0 to 4; General is the default of an unassigned variable.
''' </summary>
<System.Runtime.InteropServices.Guid("9D2F1469-D8BB-4452-AA44-867C1395E8DF")>
Public Enum eBridgeTendonCategory
    <DispId(1)> General = 0
    <DispId(2)> Cantilever = 1
    <DispId(3)> BottomSpan = 2
    <DispId(4)> TopSpan = 3
    <DispId(5)> Continuity = 4
End Enum

''' <summary>
''' Rigid, at 0, is the default segment type; DispIds run one ahead, so Closure is value 3 with
''' DispId 4.
''' </summary>
<System.Runtime.InteropServices.Guid("F94F9C62-5C7E-487D-9DD1-C4E86D012C84")>
Public Enum eBridgeSegmentType
    <DispId(1)> Rigid = 0
    <DispId(2)> PierTable = 1
    <DispId(3)> Segment = 2
    <DispId(4)> Closure = 3
End Enum

''' <summary>
''' Only two values exist, and Precast at 0 is the default, so an unassigned variable reads as
''' Precast rather than as unset.
''' </summary>
<System.Runtime.InteropServices.Guid("FEDF022F-F105-4F07-9107-3EA9EA896BAB")>
Public Enum eBridgeSegmentConstructionMethod
    <DispId(1)> Precast = 0
    <DispId(2)> CastInPlace = 1
End Enum

''' <summary>
''' AutoAxis = 4 sits alongside the three fixed axes valued 1 to 3; no member has value 0.
''' </summary>
<Guid("394BF47E-7C11-4E0F-B68A-D467EF50D6A6")>
Public Enum eConstraintAxis
    <DispId(1)> X = 1
    <DispId(2)> Y = 2
    <DispId(3)> Z = 3
    <DispId(4)> AutoAxis = 4
End Enum

''' <summary>
''' eItemType and eItemTypeElm line up only at 0. Element takes value 1 in the other enum, so Group
''' (1) corresponds to GroupElm (2) and SelectedObjects (2) to SelectionElm (3); casting an integer
''' straight from one type to the other picks the wrong member.
''' </summary>
<System.Runtime.InteropServices.Guid("6F7FA9CB-3BEA-4BA0-8417-30C0DE3D7940")>
Public Enum eItemType
    <DispId(1)> Objects = 0
    <DispId(2)> Group = 1
    <DispId(3)> SelectedObjects = 2
End Enum

''' <summary>
''' Objects and ObjectElm share 0, but from here on each value is one higher than its eItemType
''' counterpart because of Element, so conversion needs an explicit mapping.
''' </summary>
<System.Runtime.InteropServices.Guid("9E45D33D-38D1-4682-A78B-DBEDC392F252")>
Public Enum eItemTypeElm
    <DispId(1)> ObjectElm = 0
    <DispId(2)> Element = 1
    <DispId(3)> GroupElm = 2
    <DispId(4)> SelectionElm = 3
End Enum

''' <summary>
''' Five distribution kinds valued 1 to 5, each DispId equal to its value; 0 names no member.
''' </summary>
<Guid("9ed59344-9ad7-49f9-96fb-c8136a075732")>
Public Enum eHingeDistributionType
    <DispId(1)> NonlinearBeamColumn = 1
    <DispId(2)> DistributedPlasticity = 2
    <DispId(3)> EqualSpacing = 3
    <DispId(4)> ContinuousSupport = 4
    <DispId(5)> UserDefined = 5
End Enum

''' <summary>
''' None has value 1, not 0, so a default-initialized variable holds 0, which is not None; code that
''' tests for None will not match an unset variable.
''' </summary>
<Guid("29608735-e6ab-4f89-983d-c4dd26100b54")>
Public Enum eHingeLengthOverwriteType
    <DispId(1)> None = 1
    <DispId(2)> Absolute = 2
    <DispId(3)> Relative = 3
End Enum

''' <summary>
''' Three location kinds valued 1 to 3 with matching DispIds; as in the other hinge enums, 0 names
''' no member.
''' </summary>
<Guid("8f8874a5-5a7a-458e-bb47-ad231283dd33")>
Public Enum eHingeLocationType
    <DispId(1)> RelativeDistance = 1
    <DispId(2)> OffsetFromIEnd = 2
    <DispId(3)> OffsetFromJEnd = 3
End Enum
