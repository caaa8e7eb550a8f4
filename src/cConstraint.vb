' Declares a COM-facing contract for named constraints: list and delete them, and read or set a
' diaphragm's axis and CSys name through ByRef outputs.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("D32BEB22-658F-4B8D-82F5-4A82B36B9585")> _
Public Interface cConstraint
	
	<DispId(3)> Function Delete(ByVal Name As String) As Integer
	<DispId(7)> Function GetDiaphragm(ByVal Name As String, ByRef Axis As eConstraintAxis, ByRef CSys As String) As Integer
	<DispId(11)> Function GetNameList(ByRef NumberNames As Integer, ByRef MyName() As String) As Integer
	''' <summary>
	''' VB compiles the AutoAxis and "Global" defaults into each caller, so a changed default
	''' reaches only recompiled clients.
	''' </summary>
	<DispId(18)> Function SetDiaphragm(ByVal Name As String, Optional ByVal Axis As eConstraintAxis = eConstraintAxis.AutoAxis, Optional ByVal CSys As String = "Global") As Integer
	
End Interface
