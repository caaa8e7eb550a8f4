' Declares a COM-facing interface for getting and setting Item-keyed Double preferences and
' per-Name overwrites, with Integer returns.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

''' <summary>
''' COM clients bind to this Guid, so any change to it breaks existing callers.
''' </summary>
<Guid("23678138-FCB3-4A3B-B497-CC8F7FAE5CEB")> _
Public Interface cDCompColAISC360_22
	<DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
	<DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
	<DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
	<DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
