' Exposes to COM reads and writes of Double settings selected by an integer Item, either unnamed
' preferences or overwrites tied to a Name.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("A9839043-A3B8-40A6-B6BE-7EF99DF9CFCC")>
Public Interface cDStCanadian_S16_19
    ''' <summary>
    ''' Late-bound callers reach this member as DispId 1, so changing the number breaks them.
    ''' </summary>
    <DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
    <DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
    <DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
    <DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
