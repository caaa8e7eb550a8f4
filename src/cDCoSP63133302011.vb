' Declares a COM-facing interface that gets and sets Item-keyed preferences and per-Name
' overwrites, each member returning an Integer.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("DE7ACD3F-FDDA-4822-8923-CB42E91F030A")> _
Public Interface cDCoSP63133302011
    ''' <summary>
    ''' Only this getter reports the Boolean ProgDet alongside Value; GetPreference returns Value
    ''' alone.
    ''' </summary>
    <DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
    <DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
    <DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
    <DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
