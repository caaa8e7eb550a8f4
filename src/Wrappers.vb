Option Strict On
Option Explicit On

''' <summary>
''' The public way in: wraps the host's own objects for client programs.
''' </summary>
Public Module Wrappers

    ''' <summary>
    ''' Wraps the host's detailing object. Version is the host's API version; calls newer than it
    ''' return -99.
    ''' </summary>
    Public Function WrapDetailing(ByVal objInner As Object, ByVal version As Double) As cDetailing
        Return New wDetailing(objInner, version)
    End Function

End Module
