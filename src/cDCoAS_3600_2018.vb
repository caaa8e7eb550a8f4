' Declares a COM contract that gets and sets Item-keyed preferences, and per-Name overwrites whose
' setter scopes the Name by an optional eItemType.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

''' <summary>
''' This Guid is the COM identity clients bind to; editing it detaches them from this interface.
''' </summary>
<Guid("29CD703C-C044-4D41-A786-F2395A2E0CDC")> _
Public Interface cDCoAS_3600_2018
    <DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
    <DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
    <DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
    <DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
