' Runs the library on the command line. The first argument is a file path, used for the CRC32, MD5
' and SHA-1 lines. The second is text, used for Base64 and for an encrypt-and-decrypt round trip
' that uses a fixed 16-byte key and IV.
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.Cryptography

' Prints what the library makes of a file and a text: Example.exe <file> <text>
Module Program

    Sub Main(ByVal args As String())
        If args.Length < 2 Then
            Console.WriteLine("Usage: Example.exe <file> <text>")
            Return
        End If

        ' Each ASCII string gives 16 bytes. The tests use the same key and IV, so this output can
        ' be compared with them.
        Dim key As Byte() = Text.Encoding.ASCII.GetBytes("0123456789ABCDEF")
        Dim iv As Byte() = Text.Encoding.ASCII.GetBytes("FEDCBA9876543210")
        Dim encrypted As String = Coding.EncryptString(args(1), key, iv)

        Console.WriteLine("CRC32:     " & New Hashing.crc32().CRC(args(0)))
        Console.WriteLine("MD5:       " & Hashing.MD5Hash(args(0)))
        Console.WriteLine("SHA-1:     " & Hashing.Sha1Hash(args(0)))
        Console.WriteLine("Base64:    " & Coding.Base64Encode(args(1)))
        Console.WriteLine("Encrypted: " & encrypted)
        ' Decrypts only when encryption produced text, so empty input prints an empty line.
        Console.WriteLine("Decrypted: " & If(encrypted = "", "", Coding.DecryptString(encrypted, key, iv)))
        Console.WriteLine("Today:     " & Convert.DateTime.ReadableDateFormatUK(Date.Today))
    End Sub

End Module
