' Declares a COM contract for Item-keyed Double preferences and per-Name overwrites, read through
' ByRef outputs and written by value.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

''' <summary>
''' This Guid is the COM identity clients bind to, so editing it cuts off existing callers.
''' </summary>
<Guid("F1F7284C-6DD9-4A7B-8804-B3197822478D")>
Public Interface cDStEN1993_1_1_2005
    <DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
    <DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
    <DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
    <DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
