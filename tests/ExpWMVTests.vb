''' <summary>
''' Checks the exponential average and variance against values worked by hand, with a jump threshold
''' of 1000000 wherever no restart may happen. In the first test 0.8 * 10 + 0.2 * 20 gives 12. In
''' the second test the step from 10 to 20 passes the threshold of 5, so the average restarts at 20.
''' The variance expectations fit v = (1 - w) * (v + w * d * d), where d is the value less the
''' previous average: 0.5 * (1 + 0.5 * 9) = 2.75.
''' </summary>
Public Class ExpWMVTests
    <Fact>
    Public Sub AverageStartsAtTheFirstValueThenMovesByTheWeighting()
        Dim average As New ExpWMA(9, 1000000)
        average.NewValue(10)
        Assert.Equal(10.0, average.Average)
        ' A window of 9 weighs a new value 0.2.
        average.NewValue(20)
        Assert.Equal(12.0, average.Average, 9)
    End Sub

    <Fact>
    Public Sub AverageRestartsOnAJumpAndAfterReset()
        Dim average As New ExpWMA(9, 5)
        average.NewValue(10)
        average.NewValue(20)
        Assert.Equal(20.0, average.Average)
        average.Reset()
        average.NewValue(3)
        Assert.Equal(3.0, average.Average)
    End Sub

    <Fact>
    Public Sub VarianceOfAShortSeries()
        ' A window of 3 weighs a new value 0.5: the averages are 1, 2, 3.5.
        Dim variance As New ExpWMV(3, 1000000)
        variance.NewValue(1)
        Assert.Equal(0.0, variance.Variance)
        variance.NewValue(3)
        Assert.Equal(1.0, variance.Variance, 9)
        variance.NewValue(5)
        Assert.Equal(2.75, variance.Variance, 9)
    End Sub

    <Fact>
    Public Sub VarianceStartsAgainAfterReset()
        Dim variance As New ExpWMV(3, 1000000)
        variance.NewValue(1)
        variance.NewValue(3)
        variance.Reset()
        Assert.Equal(0.0, variance.Variance)
        variance.NewValue(7)
        Assert.Equal(0.0, variance.Variance)
        ' The average restarted at 7: 0.5 * (9 - 7) * (9 - 8).
        variance.NewValue(9)
        Assert.Equal(1.0, variance.Variance, 9)
    End Sub
End Class
