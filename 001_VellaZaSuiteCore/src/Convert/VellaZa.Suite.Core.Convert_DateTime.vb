' Builds an ordinal day-month-year string from a System.DateTime by choosing an English suffix for
' the day number and appending the month name and year.
Namespace Convert

    Public Class DateTime
        ' Converts a date into the following format:
        ' 1st January, 2003
        Public Shared Function ReadableDateFormatUK(ByVal [date] As System.DateTime) As [String]
            Dim postfix, day As [String]
            Dim dateString As [String]
            day = [date].Day.ToString()
            ' postfix holds the last digit of the day as text, so day 23 gives "3".
            postfix = day.Substring(day.Length - 1, 1)

            If [date].Day < 10 AndAlso [date].Day > 20 Then
                Select Case postfix
                    Case "1"
                        dateString = [date].Day & "st "
                    Case "2"
                        dateString = [date].Day & "nd "
                    Case "3"
                        dateString = [date].Day & "rd "
                    Case Else
                        dateString = [date].Day & "th "
                End Select
            Else

                ' Days 1, 2, 3, 21, 22, 23 and 31 take "st", "nd" or "rd", and all other days,
                ' including 11, 12 and 13, take "th", so day 12 gives "12th ".
                Select Case [date].Day
                    Case 1
                        dateString = [date].Day & "st "
                    Case 2
                        dateString = [date].Day & "nd "
                    Case 3
                        dateString = [date].Day & "rd "
                    Case 21
                        dateString = [date].Day & "st "
                    Case 22
                        dateString = [date].Day & "nd "
                    Case 23
                        dateString = [date].Day & "rd "
                    Case 31
                        dateString = [date].Day & "st "
                    Case Else
                        dateString = [date].Day & "th "
                End Select
            End If

            ' "MMMM" yields the full month name in the current culture, and the result ends with a
            ' full stop after the year.
            dateString += [date].ToString("MMMM") & ", " & [date].Year & "."

            Return dateString
        End Function

    End Class

End Namespace
