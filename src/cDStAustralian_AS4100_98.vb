' Declares a COM-facing interface for reading and writing Item-keyed Double settings, as unnamed
' preferences or as overwrites on a Name.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("54B70303-E859-41C8-9046-783C3AFE01B4")> _
Public Interface cDStAustralian_AS4100_98
	''' <summary>
	''' Value and ProgDet are ByRef, so both results are written into the caller's variables.
	''' </summary>
	<DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
	<DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
	<DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
	<DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
