''' <summary>
''' Pixel geometry helpers working on System.Drawing points.
''' </summary>
Public Class Math

    ' Summary: 
    ' Determines the distance between two points on a plane.
    ' Returns: distance in pixels
    Public Shared Function DistanceBetweenPoints(ByVal point1 As System.Drawing.Point, ByVal point2 As System.Drawing.Point) As Double
        Dim squaredPixels As Integer
        Dim pointDifferenceX = point2.X - point1.X
        Dim pointDifferenceY = point2.Y - point1.Y

        'apply pythaogorus theorem to find the distance between the two points:
        '   distance^2 = |diffX^2|+|diffY^2|
        'i.e.: if point 1 is at (1,2) and point 2 is at (2,4) then
        '   distance^2 = 1^2+2^2   
        '              = 5
        'we remove the ^2 by square rooting the result:
        '                = sqrt(5)
        '                = 2.23

        squaredPixels = (pointDifferenceX * pointDifferenceX) + (pointDifferenceY * pointDifferenceY)
        Return System.Math.Sqrt(squaredPixels)
    End Function
End Class
