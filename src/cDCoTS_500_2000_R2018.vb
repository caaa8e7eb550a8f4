' Declares a COM contract for Item-keyed preferences and per-Name overwrites, read through ByRef
' outputs and written by value as Doubles.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("641A1469-0F16-4396-997E-2A7C5A8234FD")> _
Public Interface cDCoTS_500_2000_R2018
    ''' <summary>
    ''' Value and ProgDet are ByRef, so the implementation fills both in the caller's variables.
    ''' </summary>
    <DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
    <DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
    <DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
    <DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
