' Declares a COM read of one Item-keyed preference, returned as both text and a Double.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("37D90816-5D2D-45CA-ACE6-CCE331213CCE")> _
Public Interface cDConcSlabACI318_14
	<DispId(1)> Function GetPreference(ByVal Item As Integer, ByRef textValue As String, ByRef numericValue As Double) As Integer
End Interface
