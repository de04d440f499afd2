' These xUnit tests fix the library's observable behaviour. They cover Base64 and keyed string
' encryption, digests of files and strings, CRC32 over files, streams, byte arrays and strings,
' array and date conversions, numeric helpers, and the user's Run-key start-up entry. File tests
' write ASCII into temporary files through TempFile, so the hashed bytes are exactly the
' characters given. Missing files come back as Nothing rather than as exceptions. A stream that
' fails while reading must raise its IOException.
Imports VellaZa.Suite.Core
Imports VellaZa.Suite.Core.Cryptography

Public Class CodingTests

    ''' <summary>
    ''' Key and IV are both 16 ASCII bytes and are shared by every encryption test in the class.
    ''' </summary>
    Private Shared ReadOnly Key As Byte() = Text.Encoding.ASCII.GetBytes("0123456789ABCDEF")
    Private Shared ReadOnly IV As Byte() = Text.Encoding.ASCII.GetBytes("FEDCBA9876543210")

    <Fact>
    Public Sub Base64_RoundTripsText()
        Assert.Equal("YWJj", Coding.Base64Encode("abc"))
        Assert.Equal("abc", Coding.Base64Decode("YWJj"))
        ' The two bytes behind "w6k=" show that the text is encoded as UTF-8 before Base64.
        Assert.Equal("w6k=", Coding.Base64Encode("é"))
        Assert.Equal("é", Coding.Base64Decode("w6k="))
        ' Input that is not Base64 comes back unchanged instead of throwing.
        Assert.Equal("not base64!", Coding.Base64Decode("not base64!"))
        ' Nothing passes through as Nothing, while an empty string decodes to an empty string.
        Assert.Null(Coding.Base64Encode(Nothing))
        Assert.Equal("", Coding.Base64Decode(""))
    End Sub

    <Fact>
    Public Sub EncryptString_RoundTripsWithTheSameKeyAndIV()
        Dim encrypted As String = Coding.EncryptString("Romulator ©", Key, IV)
        Assert.NotEqual("Romulator ©", encrypted)
        Assert.Equal("Romulator ©", Coding.DecryptString(encrypted, Key, IV))
        ' Empty plain text gives empty cipher text, not a padded block.
        Assert.Equal("", Coding.EncryptString("", Key, IV))
    End Sub

    <Fact>
    Public Sub DecryptString_WithAnotherKeyThrows()
        Dim encrypted As String = Coding.EncryptString("secret text", Key, IV)
        Dim otherKey As Byte() = Text.Encoding.ASCII.GetBytes("ABCDEF0123456789")
        ' ThrowsAny accepts any exception type, so it does not matter which one a wrong key
        ' produces.
        Assert.ThrowsAny(Of Exception)(Function() Coding.DecryptString(encrypted, otherKey, IV))
    End Sub

End Class

Public Class HashingTests

    Private Shared Function TempFile(ByVal content As String) As String
        ' GetTempFileName creates an empty file, which WriteAllBytes then overwrites.
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(path, Text.Encoding.ASCII.GetBytes(content))
        Return path
    End Function

    <Fact>
    Public Sub FileHashes_MatchMd5sumAndSha1sum()
        Dim path As String = TempFile("abc")
        Assert.Equal("900150983CD24FB0D6963F7D28E17F72", Hashing.MD5Hash(path))
        Assert.Equal("A9993E364706816ABA3E25717850C26C9CD0D89D", Hashing.Sha1Hash(path))
        ' A path that does not exist gives Nothing from both file digests.
        Assert.Null(Hashing.MD5Hash(path & ".missing"))
        Assert.Null(Hashing.Sha1Hash(path & ".missing"))
    End Sub

    <Fact>
    Public Sub StringHashes_UseUtf16ForMd5AndUtf8ForSha1()
        ' The MD5 string digest differs from the file digest of the same "abc", while the SHA-1
        ' one matches it. This fits the test name: UTF-16 for MD5 and UTF-8 for SHA-1.
        Assert.Equal("CE1473CF80C6B3FDA8E3DFC006ADC315", Hashing.MD5HashString("abc"))
        Assert.Equal("A9993E364706816ABA3E25717850C26C9CD0D89D", Hashing.Sha1HashString("abc"))
        ' Empty text hashes to an empty string instead of the digest of zero bytes.
        Assert.Equal("", Hashing.MD5HashString(""))
    End Sub

    <Fact>
    Public Sub Crc32_OfFileStreamRangeBytesAndString()
        Dim crc As New Hashing.crc32()
        Dim path As String = TempFile("123456789")
        ' The file, byte-array and string overloads must agree on the same nine ASCII characters.
        Assert.Equal("CBF43926", crc.CRC(path))
        Assert.Equal("CBF43926", crc.CRC(Text.Encoding.ASCII.GetBytes("123456789")))
        Assert.Equal("CBF43926", crc.GetHashForString("123456789"))
        ' A character outside ASCII fixes which text encoding the string overload uses.
        Assert.Equal("9DDD1DDF", crc.GetHashForString("£"))
        Using stream As New IO.MemoryStream(Text.Encoding.ASCII.GetBytes("123456789"))
            ' The stream is left at position 5, yet CRC(stream) still returns the whole-content
            ' value, so it does not start from the current position.
            stream.Position = 5
            Assert.Equal("CBF43926", crc.CRC(stream))
            ' A range gives its own value, and afterwards the stream's position is still 5, as it
            ' was before the call.
            Assert.Equal("B1B451D7", crc.CRC(stream, 1, 5))
            Assert.Equal(5, stream.Position)
            ' The arguments (5, 5) on this nine-byte stream are expected to fail.
            Assert.ThrowsAny(Of Exception)(Function() crc.CRC(stream, 5, 5))
        End Using
        ' As with the digests, a missing file gives Nothing.
        Assert.Null(crc.CRC(path & ".missing"))
        ' A read failure, unlike a missing file, must reach the caller as IOException.
        Assert.ThrowsAny(Of IO.IOException)(Function() crc.CRC(New FailingStream()))
    End Sub

    ''' <summary>
    ''' Nine bytes long, but every read fails, as a file on a lost drive does.
    ''' </summary>
    Private Class FailingStream
        Inherits IO.MemoryStream

        Public Sub New()
            ' Byte(8) declares an upper bound of 8, so the buffer is nine bytes long.
            MyBase.New(New Byte(8) {})
        End Sub

        Public Overrides Function Read(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As Integer
            Throw New IO.IOException("The device is not ready.")
        End Function
    End Class

End Class

Public Class ConvertTests

    <Fact>
    Public Sub ArrayConversions_KeepOrderAndPassNothingThrough()
        ' Nothing entries keep their place in the list.
        Dim list As List(Of String) = Convert.Array.StringArrayToListArray({"a", Nothing, "c"})
        Assert.Equal(New String() {"a", Nothing, "c"}, list.ToArray())
        Assert.Equal(New String() {"x", "y"}, Convert.Array.ArrayListToStringArray(New ArrayList From {"x", "y"}))
        Assert.Equal(New String() {"p", "q"}, Convert.Array.ListToStringArray(New List(Of String) From {"p", "q"}))
        ' An empty list gives an empty array, while a list that is Nothing gives Nothing.
        Assert.Empty(Convert.Array.ListToStringArray(New List(Of String)))
        Assert.Null(Convert.Array.StringArrayToListArray(Nothing))
        Assert.Null(Convert.Array.ArrayListToStringArray(Nothing))
        Assert.Null(Convert.Array.ListToStringArray(Nothing))
    End Sub

    <Theory>
    <InlineData(1, "1st ")>
    <InlineData(2, "2nd ")>
    <InlineData(3, "3rd ")>
    <InlineData(4, "4th ")>
    <InlineData(11, "11th ")>
    <InlineData(12, "12th ")>
    <InlineData(13, "13th ")>
    <InlineData(21, "21st ")>
    <InlineData(22, "22nd ")>
    <InlineData(23, "23rd ")>
    <InlineData(31, "31st ")>
    Public Sub ReadableDateFormatUK_GivesTheDaysSuffix(ByVal day As Integer, ByVal expected As String)
        ' The format is "<day><suffix> <month>, <year>.". Days 11 to 13 take "th", but 21, 22, 23
        ' and 31 follow their last digit. The month name comes from ToString("MMMM") in the
        ' current culture.
        Dim [date] As New System.DateTime(2003, 1, day)
        Assert.Equal(expected & [date].ToString("MMMM") & ", 2003.", Convert.DateTime.ReadableDateFormatUK([date]))
    End Sub

    <Fact>
    Public Sub Numeric_BooleansMatchVisualBasic()
        ' True maps to -1, as CInt(True) does in Visual Basic, and any non-zero value reads back
        ' as True.
        Assert.Equal(-1, Convert.Numeric.BooleanToValue(True))
        Assert.Equal(0, Convert.Numeric.BooleanToValue(False))
        Assert.True(Convert.Numeric.ValueToBoolean(-5))
        Assert.False(Convert.Numeric.ValueToBoolean(0))
    End Sub

End Class

Public Class NumericTests

    <Fact>
    Public Sub DistanceBetweenPoints_IsPythagorean()
        ' From (1,2) to (4,6) the offsets are 3 and 4, and √(9+16) = 5.
        Assert.Equal(5.0, Math.DistanceBetweenPoints(New Drawing.Point(1, 2), New Drawing.Point(4, 6)))
    End Sub

    <Fact>
    Public Sub SmallestBiggestAndEnsureBetween()
        Assert.Equal(2, Numeric.GetSmallest(2, 7))
        Assert.Equal(7, Numeric.GetBiggest(2, 7))
        ' EnsureBetween clamps: 1 rises to the lower bound 3, 12 falls to the upper bound 9, and 5
        ' is kept.
        Assert.Equal(3, Numeric.EnsureBetween(1, 3, 9))
        Assert.Equal(9, Numeric.EnsureBetween(12, 3, 9))
        Assert.Equal(5, Numeric.EnsureBetween(5, 3, 9))
    End Sub

    <Fact>
    Public Sub GetPercentage_IsFloatingPoint()
        ' The result of 1 of 3 is compared to 10 decimal places against 33.333…. Integer division
        ' would give 33 or 0 instead.
        Assert.Equal(100.0 / 3.0, Numeric.GetPercentage(1, 3), 10)
        Assert.Equal(100.0, Numeric.GetPercentage(4, 4))
    End Sub

End Class

Public Class RegistryTests

    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    <Fact>
    Public Sub StartWithWindows_AddsAndRemovesTheRunValue()
        ' Windows always has the Run key; Mono's own registry gets it here.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RunKey).Close()

        ' Both adding and removing report True.
        Assert.True(Registry.Common.StartWithWindows("VellaZaTest", "/opt/test/app.exe", True))
        Assert.True(Registry.Common.DoesStartWithWindows("VellaZaTest"))
        Assert.True(Registry.Common.StartWithWindows("VellaZaTest", "/opt/test/app.exe", False))
        Assert.False(Registry.Common.DoesStartWithWindows("VellaZaTest"))
        ' Removing an entry with an empty path still reports True.
        Assert.True(Registry.Common.StartWithWindows("VellaZaTest", "", False))
        Assert.False(Registry.Common.DoesStartWithWindows(""))
    End Sub

    <Fact>
    Public Sub GetExecutablePath_IsNothingForAMissingKey()
        Assert.Null(Registry.Common.GetExecutablePath("no-such-program-here.exe"))
        ' A missing key gives Nothing, but an empty name gives an empty string.
        Assert.Equal("", Registry.Common.GetExecutablePath(""))
    End Sub

End Class
