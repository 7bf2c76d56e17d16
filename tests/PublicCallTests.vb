''' <summary>
''' Calls standalone helpers directly: comma-to-point conversion, float parsing that accepts either
''' decimal mark, polynomial fitting whose coefficients land in linearA and are checked by
''' Lin_Error, a smallest-magnitude index search, and a millisecond clock.
''' </summary>
Public Class PublicCallTests
    <Fact>
    Public Sub CommaToPointReplacesEveryComma()
        Assert.Equal("1.5", BaHelpers.CommaToPoint("1,5"))
        Assert.Equal("1.234.5", BaHelpers.CommaToPoint("1.234,5"))
    End Sub

    <Fact>
    Public Sub GetFloatFromStringReadsEitherMarkAndRefusesPlaceholders()
        Dim value As Single = 7
        Assert.True(CData.getFloatFromString("2,5", value))
        Assert.Equal(2.5F, value)
        Assert.True(CData.getFloatFromString("-0.25", value))
        Assert.Equal(-0.25F, value)
        ' The placeholder is refused, yet it still overwrites the ByRef output, turning the
        ' previous -0.25 into 0.
        Assert.False(CData.getFloatFromString("-/-", value))
        Assert.Equal(0.0F, value)
        Assert.False(CData.getFloatFromString("abc", value))
    End Sub

    <Fact>
    Public Sub LinearFitsThroughThePointsAndLinErrorGivesTheLargestSignedResidual()
        ' Index 0 is not a point. y = 1 + 2x through (1,3), (2,5).
        Linear({0.0, 1.0, 2.0}, {0.0, 3.0, 5.0}, 1)
        Assert.Equal(1.0, linearA(0), 9)
        Assert.Equal(2.0, linearA(1), 9)
        ' A straight line through three points off a line: residuals -1/6, 1/3, -1/6.
        Dim x() As Double = {0.0, 0.0, 1.0, 2.0}, y() As Double = {0.0, 0.0, 1.0, 0.0}
        Linear(x, y, 1)
        Assert.Equal(1 / 3.0, linearA(0), 6)
        Assert.Equal(0.0, linearA(1), 6)
        ' Fitted minus measured is 1/3 - 1 = -2/3 at x = 1, twice the 1/3 at the other points, so
        ' the sign of the biggest deviation is kept.
        Assert.Equal(-2 / 3.0F, Lin_Error(2, x, linearA, y), 5)
        ' A quadratic through three points is exact.
        Linear(x, y, 2)
        Assert.Equal(0.0F, Lin_Error(3, x, linearA, y), 5)
    End Sub

    <Fact>
    Public Sub MinIndexCheckPicksTheSmallestMagnitudeAndTheLaterOnTies()
        Dim buff() As Single = {9, 0.5, -0.1, 0.1, 3}
        ' Indexes 2 and 3 both hold magnitude 0.1 and the later one wins; over 1 to 2, -0.1 at
        ' index 2 is smallest.
        Assert.Equal(CByte(3), min_index_check(buff, 1, 4))
        Assert.Equal(CByte(2), min_index_check(buff, 1, 2))
    End Sub

    <Fact>
    Public Sub TimeGetTimeCountsMilliseconds()
        Dim first As UInteger = CWinAPI.timeGetTime()
        Threading.Thread.Sleep(50)
        ' Widening to Long before subtracting keeps a wrapped unsigned tick count from throwing.
        Dim elapsed As Long = CLng(CWinAPI.timeGetTime()) - first
        Assert.InRange(elapsed, 45L, 1000L)
    End Sub
End Class
