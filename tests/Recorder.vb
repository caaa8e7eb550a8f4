''' <summary>
''' Stands in for the host's detailing object in the forwarding tests: records each call that
''' reaches it with the arguments it got, then writes a value of its own into every ByRef argument
''' and returns one of its own.
''' </summary>
Public Class Recorder
    Inherits DispatchProxy

    Public ReadOnly Calls As New List(Of (Name As String, Args As Object()))

    Protected Overrides Function Invoke(targetMethod As MethodInfo, args As Object()) As Object
        Calls.Add((targetMethod.Name, CType(args.Clone(), Object())))
        Dim parameters = targetMethod.GetParameters()
        For i = 0 To parameters.Length - 1
            If parameters(i).ParameterType.IsByRef Then args(i) = Value(parameters(i).ParameterType, i, "out")
        Next
        Return Value(targetMethod.ReturnType, 0, "return")
    End Function

    ''' <summary>
    ''' A value of the given type that differs with the position and the kind, so an argument that
    ''' arrives in another place, or an output that is not handed back, shows.
    ''' </summary>
    Public Shared Function Value(type As Type, position As Integer, kind As String) As Object
        If type.IsByRef Then type = type.GetElementType()
        Dim offset = If(kind = "in", 100, If(kind = "out", 200, 300))
        Select Case True
            Case type Is GetType(String) : Return kind & position
            Case type Is GetType(Integer) : Return offset + position
            Case type Is GetType(Double) : Return offset + position + 0.5
            Case type Is GetType(Boolean) : Return kind <> "out"
            Case type.IsArray : Dim a = Array.CreateInstance(type.GetElementType(), 1) : a.SetValue(Value(type.GetElementType(), position, kind), 0) : Return a
        End Select
        Throw New NotSupportedException(type.Name)
    End Function

    Public Shared Function NewHost() As Recorder
        Return CType(DispatchProxy.Create(Of cDetailing, Recorder)(), Recorder)
    End Function
End Class
