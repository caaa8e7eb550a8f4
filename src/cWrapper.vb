Option Strict On
Option Explicit On

''' <summary>
''' Base of the wrappers: holds the host's object as T and the API version of the connected host,
''' against which each gated call is checked.
''' </summary>
Friend Class cWrapper(Of T)

    Private ReadOnly m_Version As Double

    ''' <summary>
    ''' The host's object, cast once from the Object handed to the constructor.
    ''' </summary>
    Protected ReadOnly ObjInner As T

    Public Sub New(ByVal objInner As Object, ByVal version As Double)
        Me.ObjInner = CType(objInner, T)
        m_Version = version
    End Sub

    ''' <summary>
    ''' True when the call must be refused: the connected host is older than MinVersion, the version
    ''' that the method needs. The other four numbers are passed by every gated call and not read
    ''' here.
    ''' </summary>
    Protected Function CheckVersionMethod(ByVal MinVersion As Double, ByVal Version2 As Double, ByVal Version3 As Double, ByVal Version4 As Double, ByVal Version5 As Double) As Boolean
        Return m_Version < MinVersion
    End Function

End Class
