' Exposes to COM a get/set pair for unnamed preferences and a get/set pair for per-Name
' overwrites, every value carried as a Double.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("0B4CDBC6-236F-4C1A-B7D6-0D6533B35C04")> _
Public Interface cDCoChinese_2010
	''' <summary>
	''' Value and ProgDet are ByRef, so the implementation sets both in the caller's variables.
	''' </summary>
	<DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
	<DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
	<DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
	<DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
