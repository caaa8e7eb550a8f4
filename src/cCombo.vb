' Declares a COM-facing contract for named combinations: add, delete and list them, read a
' combination's type, and read or edit its entries, each pairing an eCNameType, a CName and a
' Double SF. Reads hand results back through ByRef counts and arrays; every member returns an
' Integer.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("E8444A3B-5908-465F-8003-FEA9427F38BB")> _
Public Interface cCombo
	
    <DispId(1)> Function Add(ByVal Name As String, ByVal ComboType As Integer) As Integer
    <DispId(2)> Function AddDesignDefaultCombos(ByVal DesignSteel As Boolean, ByVal DesignConcrete As Boolean, ByVal DesignAluminum As Boolean, ByVal DesignColdFormed As Boolean) As Integer
    <DispId(6)> Function Delete(ByVal Name As String) As Integer
    <DispId(7)> Function DeleteCase(ByVal Name As String, ByVal CNameType As eCNameType, ByVal CName As String) As Integer
    ''' <summary>
    ''' NumberItems and the three arrays are ByRef, so the implementation can hand back newly sized
    ''' arrays for the caller to read.
    ''' </summary>
    <DispId(8)> Function GetCaseList(ByVal Name As String, ByRef NumberItems As Integer, ByRef CNameType As eCNameType(), ByRef CName As String(), ByRef SF As Double()) As Integer
	<DispId(10)> Function GetNameList(ByRef NumberNames As Integer, ByRef MyName As String()) As Integer
	<DispId(13)> Function SetCaseList(ByVal Name As String, ByRef CNameType As eCNameType, ByVal CName As String, ByVal SF As Double) As Integer
	<DispId(16)> Function GetTypeOAPI(ByVal name As String, ByRef ComboType As Integer) As Integer
	''' <summary>
	''' The _1 pair adds a ModeNumber per entry and has its own DispIds, 18 and 19, so callers bound
	''' to 8 and 13 still resolve.
	''' </summary>
	<DispId(18)> Function GetCaseList_1(ByVal Name As String, ByRef NumberItems As Integer, ByRef CNameType As eCNameType(), ByRef CName As String(), ByRef ModeNumber() As Integer, ByRef SF As Double()) As Integer
	<DispId(19)> Function SetCaseList_1(ByVal Name As String, ByRef CNameType As eCNameType, ByVal CName As String, ByVal ModeNumber As Integer, ByVal SF As Double) As Integer

	''' <summary>
	''' Late-bound callers find this member by DispId 12, but early-bound COM clients rely on
	''' declaration order for vtable slots, so moving it changes the layout.
	''' </summary>
	<DispId(12)> Function GetTypeCombo(ByVal Name As String, ByRef ComboType As Integer) As Integer
	
End Interface
