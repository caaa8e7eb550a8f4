' Declares a COM-facing interface for Item-keyed preferences and per-Name overwrites, the
' overwrite getter also returning a Boolean ProgDet.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

''' <summary>
''' The Guid is the COM identity clients bind to; changing it cuts off existing callers.
''' </summary>
<Guid("CB726998-6AC4-46CD-BC96-B4217D5FA020")> _
Public Interface cDCompColEurocode_4_2004
	<DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
	<DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
	<DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
	<DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
