Option Compare Text

Public Class ExpWMA
    Private _weighting As Double
    Private _jumpThreshold As Double
    Private _pointIndex As UInteger = 0
    Private _average As Double = 0.0

    Public Sub New(ByVal windowSize As UShort, ByVal jumpThreshold As Double)
        ' A window of 9 gives a weighting of 0.2.
        _weighting = 2.0R / (1 + Math.Max(1, windowSize))
        _jumpThreshold = jumpThreshold
    End Sub

    Public Sub Reset()
        _average = 0.0
        _pointIndex = 0
    End Sub

    Public ReadOnly Property Average() As Double
        Get
            Return _average
        End Get
    End Property

    Public Sub NewValue(ByVal v As Double)
        ' The first point, or one further than the jump threshold from the average, restarts the
        ' average at that value.
        If _pointIndex = 0 OrElse Math.Abs(v - _average) > _jumpThreshold Then
            _average = v
            _pointIndex = 1
        Else
            _average = (1.0R - _weighting) * _average + _weighting * v
        End If
    End Sub
End Class
