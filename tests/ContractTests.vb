''' <summary>
''' The COM contract as the built assembly exposes it: what the host implements and clients call.
''' </summary>
Public Class ContractTests

    <Fact>
    Public Sub GuidsDispIdsAndEnumValuesAreEachUsedOnce()
        Dim types = GetType(cDetailing).Assembly.GetExportedTypes()
        ' Guids are upper-cased first so a case-only difference still counts as a repeat; Distinct
        ' keeps first-seen order, so the two match only without repeats.
        Dim guids = types.Where(Function(t) t.IsInterface).Select(Function(t) t.GetCustomAttribute(Of GuidAttribute)().Value.ToUpperInvariant())
        Assert.Equal(guids.Distinct(), guids)
        For Each t In types.Where(Function(x) x.IsInterface)
            Dim ids = t.GetMethods().Select(Function(m) $"{m.GetCustomAttribute(Of DispIdAttribute)().Value}")
            Assert.True(ids.Distinct().Count() = ids.Count(), $"{t.Name} gives a DispId twice")
        Next
        For Each t In types.Where(Function(x) x.IsEnum)
            Dim values = [Enum].GetValues(t).Cast(Of Integer)()
            ' Each member is one public static field; fewer distinct values than fields means two
            ' members share one.
            Assert.True(values.Distinct().Count() = t.GetFields(BindingFlags.Public Or BindingFlags.Static).Length, $"{t.Name} holds a value twice")
        Next
    End Sub

End Class
