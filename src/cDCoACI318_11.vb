' Exposes to COM a get/set pair for unnamed preferences and another for per-Name overwrites, all
' keyed by an integer Item.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("A1095480-759B-4B6D-9FFF-546F3A194F4D")> _
Public Interface cDCoACI318_11
	''' <summary>
	''' Value and ProgDet are ByRef, so the implementation writes both results into the caller's
	''' variables.
	''' </summary>
	<DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
	<DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
	<DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
	<DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
