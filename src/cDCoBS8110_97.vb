' Declares a COM-facing interface for Item-keyed Double preferences and per-Name overwrites, read
' through ByRef outputs and written through ByVal inputs.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("170692C3-3762-4AE0-8805-E3E4A2C83EA2")> _
Public Interface cDCoBS8110_97
	<DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
	<DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
	''' <summary>
	''' Leaving out ItemType makes the call use eItemType.Objects, a default VB compiles into each
	''' caller.
	''' </summary>
	<DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
	<DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
