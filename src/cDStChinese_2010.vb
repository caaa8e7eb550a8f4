' Declares a COM-facing interface for reading and writing Item-keyed Double settings, as unnamed
' preferences or as overwrites on a Name.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("913844C9-1CD4-4452-AB73-65051CAE6738")> _
Public Interface cDStChinese_2010
    ''' <summary>
    ''' Value and ProgDet are ByRef, so the implementation fills both in the caller's variables.
    ''' </summary>
    <DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
    <DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
    <DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
    <DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
