' Exposes to COM reads and writes of Double settings selected by an integer Item, either unnamed
' preferences or overwrites attached to a Name.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices

<Guid("53A53FAD-2D39-476D-86EF-B689B7AB8417")> _
Public Interface cDCoAS_3600_09
    ''' <summary>
    ''' Only the overwrite getter reports the extra Boolean ProgDet; the preference getter returns
    ''' Value alone.
    ''' </summary>
    <DispId(1)> Function GetOverwrite(ByVal Name As String, ByVal Item As Integer, ByRef Value As Double, ByRef ProgDet As Boolean) As Integer
    <DispId(2)> Function GetPreference(ByVal Item As Integer, ByRef Value As Double) As Integer
    <DispId(3)> Function SetOverwrite(ByVal Name As String, ByVal Item As Integer, ByVal Value As Double, Optional ByVal ItemType As eItemType = eItemType.Objects) As Integer
    <DispId(4)> Function SetPreference(ByVal Item As Integer, ByVal Value As Double) As Integer
End Interface
