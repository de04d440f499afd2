Public Class Numeric

    ' Summary: 
    ' Returns the lowest of the two arguments
    '
    ' Parameters:
    '   value1: the first value to compare
    '   value2: the second value to compare
    Public Shared Function GetSmallest(value1 As Integer, value2 As Integer) As Integer
        ' When the values are equal, value2 is returned; the result is the same either way.
        If value1 < value2 Then
            Return value1
        Else
            Return value2
        End If
    End Function


    ' Summary: 
    ' Returns the greatest of the two arguments
    '
    ' Parameters:
    '   value1: the first value to compare
    '   value2: the second value to compare
    Public Shared Function GetBiggest(value1 As Integer, value2 As Integer) As Integer
        If value1 > value2 Then
            Return value1
        Else
            Return value2
        End If
    End Function


    ' Summary: 
    ' Ensures a value is between a lower bound and an upper bound
    '
    ' Parameters:
    '   value: the value
    '   lowerBound: the lower bound
    '   upperBound: the upper bound
    Public Shared Function EnsureBetween(value As Integer, lowerBound As Integer, upperBound As Integer) As Integer
        Dim result As Integer = value
        If value < lowerBound Then
            result = lowerBound
        End If
        ' The upper check runs last, so if lowerBound > upperBound the result is upperBound
        ' for any value at or above upperBound.
        If value > upperBound Then
            result = upperBound
        End If
        Return result
    End Function


    ' Summary: 
    ' Returns the percentage represents of total from current.
    '   
    ' Parameters:
    '   current: the current value of the total
    '   total: the total value
    Public Shared Function GetPercentage(current As Integer, total As Integer) As Double
        ' "/" is floating-point division, so 1 of 3 gives 33.33..., not 0. A total of 0 gives
        ' Infinity, or NaN when current is also 0.
        Return (current / total) * 100.00
    End Function

End Class
