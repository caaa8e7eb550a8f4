' Exposes to COM a single getter that yields an Item's preference through a ByRef string and a
' ByRef Double.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("623C2E39-6003-4322-BAB6-C6BC94349971")> _
Public Interface cDConcSlabACI318_19
	<DispId(1)> Function GetPreference(ByVal Item As Integer, ByRef textValue As String, ByRef numericValue As Double) As Integer
End Interface
