' Declares a COM-facing interface for getting and setting Item-keyed preferences and per-Name
' overwrites as Double values.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

''' <summary>
''' Late-bound callers reach these members through DispIds 1 to 4, so renumbering any of them breaks
''' those callers.
''' </summary>
<Guid("16D683D0-CFBF-4B51-9C3C-0766636A3F0E")> _
Public Interface cDCoACI318_19
    <DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
    <DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
    <DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
    <DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
