' 095's date range of the advanced search (DateRange.DynamicDateRange): the filter of a range of years
' relative to today.
<TestFixture()> Public Class DateRangeTests

    <Test()> Public Sub UnRangoDeSoloAñosFiltraElAñoEntero()
        Dim año As New DateRange.DDRYear With {.RelativeYear = -1, .NumberOfYears = 1}
        Dim filtro As Filter = DirectCast(New DateRange.DynamicDateRange(año).GetFilter("Fecha"), Filter)
        Assert.AreEqual(1, filtro.Count)
        Dim entre As BetweenFilterItem = DirectCast(filtro(0), BetweenFilterItem)
        Assert.AreEqual("Fecha", entre.FieldName)
        Assert.AreEqual(New Date(Date.Now.Year - 1, 1, 1), entre.Value1)
        Assert.AreEqual(New Date(Date.Now.Year - 1, 12, 31, 23, 59, 59), entre.Value2)
    End Sub

End Class
