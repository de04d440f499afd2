Namespace Convert

    ''' <summary>
    ''' Null input gives Nothing. Empty input gives an empty list or a zero-length array, never
    ''' Nothing.
    ''' </summary>
    Public Class Array

        ' Summary: 
        ' Convert a string array into a list of strings
        '
        ' Returns:
        '   List(Of [String]): the list of strings
        '
        ' Parameters:
        '   stringArray: the string array
        Public Shared Function StringArrayToListArray(stringArray() As String) As List(Of String)

            ' Validate the array isn't null
            If (stringArray Is Nothing) Then
                Return Nothing
            End If

            'define the list
            Dim list As List(Of String)
            list = New List(Of String)

            'copy the strings from the arraylist into the string list.
            For Each s In stringArray
                ' Elements keep their order. Nothing entries are copied as Nothing.
                list.Add(s)
            Next

            Return list
        End Function

        ' Summary: 
        ' Convert an arraylist into an array of strings
        '
        ' Returns:
        '   [String][]: the array of strings
        '
        ' Parameters:
        '   arrayList: the list to convert
        Public Shared Function ArrayListToStringArray(arrayList As ArrayList) As String()

            ' Validate the list isn't null
            If (arrayList Is Nothing) Then
                Return Nothing
            End If

            'define the array size the same as the list.
            Dim stringArray(arrayList.Count - 1) As String
            Dim i As Integer = 0

            'copy the strings from the arraylist into the string array.
            For Each s As [String] In arrayList
                stringArray(i) = s
                i += 1
            Next

            Return stringArray
        End Function

        ' Summary: 
        ' Convert a List into an array of strings
        '
        ' Returns:
        '   [String][]: the array of strings
        '
        ' Parameters:
        '   stringList: the list to convert
        Public Shared Function ListToStringArray(stringList As List(Of String)) As String()

            ' Validate the list isn't null
            If (stringList Is Nothing) Then
                Return Nothing
            End If

            'Define the array with the same number of elements as the list
            Dim stringArray(stringList.Count - 1) As String
            Dim i As Integer = 0

            'copy the strings from the list into the array
            For Each s As [String] In stringList
                stringArray(i) = s
                i += 1
            Next

            Return stringArray
        End Function

    End Class

End Namespace
