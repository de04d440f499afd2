Namespace Types

    ''' <summary>
    ''' One entry of the ROM catalogue. Empty fields are "".
    ''' </summary>
    Friend Class Rom
        Public Number As String = ""
        Public Name As String = ""
        Public Region As String = ""
        Public Dumper As String = ""
        Public CRC As String = ""
        Public Extra As String = ""
        Public System As String = ""
        Public SystemReadable As String = ""
        Public Extension As String = ""
    End Class

End Namespace
