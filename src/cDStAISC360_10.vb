' Declares a COM-facing interface for reading and writing Double settings by integer Item, as
' unnamed preferences or per-Name overwrites.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("5EBBFA6D-D850-4C92-93B6-E26C4DB03F8E")> _
Public Interface cDStAISC360_10
	<DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
	<DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
	''' <summary>
	''' When ItemType is omitted, VB compiles eItemType.Objects into the caller, so a new default
	''' reaches only recompiled clients.
	''' </summary>
	<DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
	<DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
