' Maintains an exponentially weighted running variance of a value stream. Each NewValue first
' feeds an ExpWMA, then blends the product of the value's deviations from the previous and updated
' averages into the variance.
Option Compare Text

Public Class ExpWMV
    Private _average As ExpWMA
    Private _weighting As Double
    Private _windowSize As UShort = 1
    Private _pointIndex As UInteger = 0
    Private _variance As Double = 0.0
    Private _prevAvg As Double = 0.0

    Public Sub New(ByVal windowSize As UShort, ByVal jumpThreshold As Double)
        _windowSize = Math.Max(1, windowSize)
        ' For example, a window of 9 gives a weighting of 0.2.
        _weighting = 2.0R / (1 + _windowSize)
        _average = New ExpWMA(windowSize, jumpThreshold)
    End Sub

    Public Sub Reset()
        _average.Reset()
        _variance = 0.0
        _pointIndex = 0
    End Sub

    Public ReadOnly Property Variance() As Double
        Get
            Return _variance
        End Get
    End Property

    Public Sub NewValue(ByVal v As Double)
        _average.NewValue(v)
        If _windowSize = 1 Then
            _variance = 0.0
            Exit Sub
        End If
        ' _prevAvg still holds the average from before this value.
        _variance = (1.0R - _weighting) * _variance + _weighting * (v - _prevAvg) * (v - _average.Average)
        ' The first value after construction or Reset yields zero variance.
        If _pointIndex = 0 Then
            _variance = 0.0
            _pointIndex += 1
        End If
        _prevAvg = _average.Average
    End Sub
End Class
