' Declares a COM contract for Item-keyed Double preferences and per-Name overwrites, each readable
' and writable, with every member returning an Integer.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("D9B38B76-9A02-4716-8405-178554B8EE5C")> _
Public Interface cDCoACI318_14
	<DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
	<DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
	''' <summary>
	''' When ItemType is omitted, VB compiles eItemType.Objects into the caller, so a new default
	''' reaches only recompiled clients.
	''' </summary>
	<DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
	<DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
