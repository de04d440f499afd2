Namespace Convert

    Public Class Numeric

        ' Summary: 
        ' Convert a boolean value into a numeric
        Public Shared Function BooleanToValue(value As Boolean) As Integer
            ' -1 matches the value of CInt(True) in Visual Basic.
            Return If(value, -1, 0)
        End Function

        ' Summary: 
        ' Convert a numeric value into a boolean
        Public Shared Function ValueToBoolean(value As Integer) As Boolean
            ' Any non-zero value, including negative ones, gives True.
            Return If(value, True, False)
        End Function

    End Class

End Namespace
