' Declares a COM contract for reading and writing Double settings by integer Item, either unnamed
' preferences or overwrites tied to a Name.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("A5F868E9-E698-49CC-8905-BAD9D323C2BC")> _
Public Interface cDCoNZS_3101_2006
    <DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
    <DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
    ''' <summary>
    ''' Omitting ItemType makes the caller supply eItemType.Objects; VB compiles that default into
    ''' each call site.
    ''' </summary>
    <DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
    <DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
