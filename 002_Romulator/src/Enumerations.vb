Namespace Enumerations

    ''' <summary>
    ''' Each value is the index of its icon in Main's imlImages.
    ''' </summary>
    Public Enum LogType
        Information = 0
        Warning = 1
        Failed = 2
        Unknown = 4
    End Enum

    ''' <summary>
    ''' Copy and Move match the order of the Settings combo box.
    ''' </summary>
    Public Enum CopyMode
        Copy = 0
        Move = 1
        None = 2
    End Enum

    Public Enum ArchiveType
        Zip
        SevenZip
    End Enum

End Namespace
