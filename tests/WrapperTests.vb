''' <summary>
''' wDetailing, reached through the public start around a Recorder: every member is forwarded as it
''' was called, and the version gate refuses what the connected host is too old for.
''' </summary>
Public Class WrapperTests

    ''' <summary>
    ''' The count check at 311 means adding a member fails until that number and the lists below are
    ''' updated.
    ''' </summary>
    Private Shared ReadOnly Members As MethodInfo() = GetType(cDetailing).GetMethods()

    Private Shared ReadOnly Needs1027 As String() = {"GetDetailedBeamLines_1", "GetDetailedBeamLineData_2", "GetSimilarBeamLines_1"}

    Private Shared ReadOnly Ungated As String() = {"ClearDetailing", "GetDetailedBeamLines", "GetDetailedBeamLineData", "GetDetailedColumnStacks",
        "GetDetailedColumnStackData", "GetDetailedSlabs", "GetDetailedSlabBotBarData", "GetDetailedSlabBotBarData_1", "GetDetailedSlabTopBarData",
        "GetDetailedSlabTopBarData_1", "GetDetailingAvailable", "GetSimilarBeamLines", "GetSimilarColumnStacks", "GetSimilarSlabs", "StartDetailing",
        "GetBeamLongRebarData", "GetBeamTieRebarData", "GetColumnLongRebarData", "GetColumnTieRebarData"}

    ''' <summary>
    ''' Members in neither list need 1.005, so a new member defaults to that gate; ungated ones need
    ''' 0 and pass at every tested version.
    ''' </summary>
    Private Shared Function NeededVersion(m As MethodInfo) As Double
        If Needs1027.Contains(m.Name) Then Return 1.027
        If Ungated.Contains(m.Name) Then Return 0
        Return 1.005
    End Function

    Private Shared Function Inputs(m As MethodInfo) As Object()
        Return m.GetParameters().Select(Function(p) Recorder.Value(p.ParameterType, p.Position, "in")).ToArray()
    End Function

    ''' <summary>
    ''' Recorder builds a new array on each Value call, so arrays are compared element by element
    ''' instead of by reference.
    ''' </summary>
    Private Shared Function Same(a As Object, b As Object) As Boolean
        If TypeOf a Is Array AndAlso TypeOf b Is Array Then Return CType(a, Array).Cast(Of Object).SequenceEqual(CType(b, Array).Cast(Of Object))
        Return Equals(a, b)
    End Function

    <Fact>
    Public Sub EveryMemberReachesTheHostUnderItsNameWithItsArgumentsInPlace()
        Dim host = Recorder.NewHost()
        Dim detailing = WrapDetailing(host, 1.027)
        Assert.Equal(49, Members.Length)
        For Each m In Members
            Dim args = Inputs(m)
            ' Invoke copies ByRef outputs back into args, which the checks below read.
            Dim result = m.Invoke(detailing, args)
            Dim received = host.Calls.Last()
            Assert.Equal(m.Name, received.Name)
            Assert.Equal(Recorder.Value(m.ReturnType, 0, "return"), result)
            For Each p In m.GetParameters()
                Assert.True(Same(Recorder.Value(p.ParameterType, p.Position, "in"), received.Args(p.Position)), $"{m.Name}: {p.Name} arrived as {received.Args(p.Position)}")
                ' ByRef arguments must come back holding the Recorder's out value; ByVal ones keep
                ' their in value.
                Dim back = Recorder.Value(p.ParameterType, p.Position, If(p.ParameterType.IsByRef, "out", "in"))
                Assert.True(Same(back, args(p.Position)), $"{m.Name}: {p.Name} came back as {args(p.Position)}")
            Next
        Next
        ' One host call per member: none may skip the host or call it twice.
        Assert.Equal(Members.Length, host.Calls.Count)
    End Sub

    <Theory>
    <InlineData(1.0)>
    <InlineData(1.005)>
    <InlineData(1.027)>
    Public Sub CallsNewerThanTheHostReturnMinus99AndTouchNothing(version As Double)
        Dim host = Recorder.NewHost()
        ' 1.0 is refused every gated member, 1.005 only the three needing 1.027, and 1.027 none.
        Dim detailing = WrapDetailing(host, version)
        For Each m In Members
            Dim args = Inputs(m)
            Dim passed = CType(args.Clone(), Object())
            Dim before = host.Calls.Count
            Dim result = m.Invoke(detailing, args)
            If version < NeededVersion(m) Then
                Assert.Equal(Of Object)(-99, result)
                Assert.Equal(before, host.Calls.Count)
                For i = 0 To args.Length - 1
                    ' Arrays must also be the same instance, so a refused call may not swap in an
                    ' equal new array.
                    Assert.True(Same(passed(i), args(i)) AndAlso (Not TypeOf args(i) Is Array OrElse passed(i) Is args(i)), $"{m.Name} changed argument {i}")
                Next
            Else
                Assert.Equal(before + 1, host.Calls.Count)
                Assert.Equal(m.Name, host.Calls.Last().Name)
            End If
        Next
    End Sub

End Class
