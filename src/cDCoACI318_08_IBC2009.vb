' Declares a COM-facing interface that reads and writes settings keyed by an integer Item: unnamed
' preferences, and overwrites tied to a Name, whose getter also returns a Boolean ProgDet.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

''' <summary>
''' The Guid fixes the interface identity that COM clients bind to, so changing it cuts off existing
''' callers.
''' </summary>
<Guid("67201AE3-A4C6-4F79-8879-53EECBF447F2")> _
Public Interface cDCoACI318_08_IBC2009
	<DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
	<DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
	<DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
	<DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
