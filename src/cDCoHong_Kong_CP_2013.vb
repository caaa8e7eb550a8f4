' Declares a COM-facing interface that gets and sets Item-keyed preferences and per-Name
' overwrites as Double values, with Integer returns.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("3E2B777E-901E-4E59-860D-A8E0D93301E3")> _
Public Interface cDCoHong_Kong_CP_2013
    ''' <summary>
    ''' Late-bound callers reach members through DispIds 1 to 4; keeping each number fixed keeps
    ''' those calls working.
    ''' </summary>
    <DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
    <DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
    <DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
    <DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
