Imports System.Security
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO

Namespace Cryptography
    ''' <summary>
    ''' Stateless Shared helpers that convert text to and from Base64 and AES-style (Rijndael)
    ''' ciphertext. Null input gives Nothing, and empty input gives "".
    ''' </summary>
    Public Class Coding
        ' Summary: 
        ' Encode a string to base64
        '
        ' Parameters:
        '   text: the string to encode
        Public Shared Function Base64Encode(ByVal text As String) As String
            'check to ensure a valid string
            If text Is Nothing Then
                Return Nothing
            End If

            If text.Length = 0 Then
                Return ""
            End If

            Dim encoded As String = ""
            If text.Length > 0 Then
                ' The text is taken as UTF-8, so "é" encodes as "w6k=" and decodes back to "é".
                ' Any failure returns the input unchanged.
                Try
                    encoded = System.Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(text.ToCharArray()))
                Catch ex As Exception
                    encoded = text
                End Try
            End If
            Return encoded
        End Function

        ' Summary: 
        ' Decode a string from base64
        '
        ' Parameters:
        '   text: the string to decode
        Public Shared Function Base64Decode(ByVal text As String) As String
            'check to ensure a valid string
            If text Is Nothing Then
                Return Nothing
            End If

            If text.Length = 0 Then
                Return ""
            End If

            Dim decoded As String = ""
            If text.Length > 0 Then
                ' Input that is not valid Base64 comes back unchanged, so a caller cannot tell a
                ' failed decode from a successful one.
                Try
                    Dim decode As Byte() = System.Convert.FromBase64String(text)
                    ' The bytes are read as UTF-8 to mirror Base64Encode.
                    decoded = System.Text.Encoding.UTF8.GetString(decode)
                Catch ex As Exception
                    decoded = text
                End Try
            End If
            Return decoded
        End Function

        ' Summary: 
        ' Encrypts a string using the RijndaelManaged algorithm
        '
        ' Parameters:
        '   plainText: the string to encrypt
        '   key: the encryption key
        '   iv: the encryption key (initialization vector)
        Public Shared Function EncryptString(plainText As [String], key As Byte(), iv As Byte()) As [String]
            'check to ensure a valid string
            If plainText Is Nothing Then
                Return Nothing
            End If

            If plainText.Length = 0 Then
                Return ""
            End If
            ' RijndaelManaged defaults to a 128-bit block, CBC mode and PKCS7 padding. The key
            ' must be 16, 24 or 32 bytes and the IV 16 bytes, or CreateEncryptor throws.
            Dim algorithm As New RijndaelManaged()
            Dim encryptor As ICryptoTransform = algorithm.CreateEncryptor(key, iv)
            ' The text is taken as UTF-16 (Encoding.Unicode), so DecryptString must read it back
            ' the same way. "ab" becomes 4 bytes and pads to one 16-byte block.
            Dim bytesPlainText As Byte() = Encoding.Unicode.GetBytes(plainText)

            ' The result is Base64 of the whole ciphertext, with padding included, ready for
            ' DecryptString.
            Return System.Convert.ToBase64String(encryptor.TransformFinalBlock(bytesPlainText, 0, bytesPlainText.Length))
        End Function

        ' Summary: 
        ' Decrypts a string using the RijndaelManaged algorithm
        '
        ' Parameters:
        '   encryptText: the string to decrypt
        '   key: the encryption key
        '   iv: the encryption key
        Public Shared Function DecryptString(encryptedText As [String], key As Byte(), iv As Byte()) As [String]
            ' There is no null or empty check. Bad Base64, or a key or IV that differs from the
            ' one used to encrypt, throws instead of returning a value.
            Dim algorithm As New RijndaelManaged()
            Dim decryptor As ICryptoTransform = algorithm.CreateDecryptor(key, iv)

            Dim bytesEncryptedText As Byte() = System.Convert.FromBase64String(encryptedText)

            Return Encoding.Unicode.GetString(decryptor.TransformFinalBlock(bytesEncryptedText, 0, bytesEncryptedText.Length))
        End Function

    End Class

    ''' <summary>
    ''' Digests are returned as upper-case hex with no separators. The file and string variants
    ''' return Nothing or "" on failure rather than throwing.
    ''' </summary>
    Public Class Hashing

        ' Summary: 
        ' Create MD5 hash of a file
        '
        ' Parameters:
        '   fileName: the path of the file to be hashed
        Public Shared Function MD5Hash(fileName As String) As String
            'Validate that the string is not null
            If fileName Is Nothing Then
                Return Nothing
            End If

            If fileName.Length = 0 Then
                Return ""
            End If

            Dim hash As String
            Dim fs As FileStream = Nothing
            Try

                'prepare the MD5 algorithm
                ' Any failure, such as a missing file or access denied, is caught below and yields
                ' Nothing.
                fs = New FileStream(fileName, FileMode.Open, FileAccess.Read)
                Dim md5 As New MD5CryptoServiceProvider()
                Dim hashMD5 As Byte() = md5.ComputeHash(fs)
                fs.Close()

                Dim hashText As String = BitConverter.ToString(hashMD5)
                ' BitConverter gives "AB-0C-..."; removing the dashes leaves 32 hex characters for
                ' the 16-byte MD5.
                hash = hashText.Replace("-", "").ToUpper()
            Catch ex As Exception
                'Error reading the file
                If fs IsNot Nothing Then fs.Close()
                hash = Nothing
            End Try

            Return hash
        End Function

        ' Summary: 
        ' Create MD5 hash of a string
        '
        ' Parameters:
        '   text: the string to hash
        Public Shared Function MD5HashString(text As String) As String
            'Validate that the string is not null
            If text Is Nothing Then
                Return Nothing
            End If

            'Validate that the string is not blank
            If text.Length = 0 Then
                Return ""
            End If

            Dim _hash As String = ""
            Dim MD5Block As String = ""
            Dim HashBuilder As System.Text.UnicodeEncoding = New System.Text.UnicodeEncoding
            ' The text is hashed as UTF-16 bytes, so the result differs from an MD5 of the same
            ' text as UTF-8. Sha1HashString uses UTF-8.
            Dim Source() As Byte = HashBuilder.GetBytes(text)

            'prepare the MD5 algorithm
            Dim MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider
            Dim Target() As Byte = MD5.ComputeHash(Source)

            For Each b As Integer In Target
                MD5Block = Hex(b)

                ' Hex drops the leading zero, so byte 10 gives "A", which is padded to "0a". This
                ' keeps every byte at two characters.
                If MD5Block.Length = 1 Then
                    _hash = _hash & "0"
                    _hash = _hash & MD5Block.ToLower()
                Else
                    _hash = _hash & MD5Block.ToLower()
                End If
            Next
            Return _hash.ToUpper()
        End Function

        ' Summary: 
        ' Create SHA1 hash of a file
        '
        ' Parameters:
        '   fileName: the path of the file to be hashed
        Public Shared Function Sha1Hash(fileName As String) As String
            'Validate that the string is not null
            If fileName Is Nothing Then
                Return Nothing
            End If

            If fileName.Length = 0 Then
                Return ""
            End If

            Dim fs As IO.FileStream = Nothing
            Try
                ' FileShare.Read lets other readers keep the file open while it is hashed. The
                ' buffer is 8192 bytes.
                fs = New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, 8192)
                Dim sha As New System.Security.Cryptography.SHA1CryptoServiceProvider()
                sha.ComputeHash(fs)
                fs.Close()

                ' The digest is read back from sha.Hash, which holds the value of the preceding
                ' ComputeHash.
                Dim ahash As Byte() = sha.Hash
                Dim result As New Text.StringBuilder()
                Dim b As Byte
                For Each b In ahash
                    result.Append(String.Format("{0:X2}", b))
                Next
                Return result.ToString().ToUpper

            Catch ex As Exception
                If fs IsNot Nothing Then fs.Close()
                Return Nothing
            End Try
        End Function

        ' Summary: 
        ' Create SHA1 hash of a string
        '
        ' Parameters:
        '   text: the string to hash
        Public Shared Function Sha1HashString(text As String) As String
            'Validate that the string is not null
            If text Is Nothing Then
                Return Nothing
            End If

            'Validate that the string is not blank
            If text.Length = 0 Then
                Return ""
            End If
            ' Hashed as UTF-8, unlike MD5HashString.
            Dim ByteSourceText() As Byte = Encoding.UTF8.GetBytes(text)

            Try
                Dim sha1Obj As SHA1CryptoServiceProvider = New SHA1CryptoServiceProvider
                Dim hash As Byte()
                sha1Obj.ComputeHash(ByteSourceText)

                hash = sha1Obj.Hash

                Dim result As New System.Text.StringBuilder()
                Dim b As Byte
                For Each b In hash
                    result.Append(String.Format("{0:X2}", b))
                Next
                Return result.ToString().ToUpper

            Catch ex As Exception
                ' A failure here returns "", whereas Sha1Hash returns Nothing.
                Return ""
            End Try
        End Function

        ' Summary: 
        ' Create CRC32 hash of a file
        '
        ' Parameters:
        '   fileName: the path of the file to be hashed
        Public Class crc32

            ''' <summary>
            ''' Lookup table with 256 entries, indexed by the low byte of the register XORed with
            ''' the input byte.
            ''' </summary>
            Private Shared ReadOnly crcLookup() As ULong = {0UL, 1996959894UL, 3993919788UL, 2567524794UL, 124634137UL, 1886057615UL, 3915621685UL, 2657392035UL,
                249268274UL, 2044508324UL, 3772115230UL, 2547177864UL, 162941995UL, 2125561021UL, 3887607047UL, 2428444049UL,
                498536548UL, 1789927666UL, 4089016648UL, 2227061214UL, 450548861UL, 1843258603UL, 4107580753UL, 2211677639UL,
                325883990UL, 1684777152UL, 4251122042UL, 2321926636UL, 335633487UL, 1661365465UL, 4195302755UL, 2366115317UL,
                997073096UL, 1281953886UL, 3579855332UL, 2724688242UL, 1006888145UL, 1258607687UL, 3524101629UL, 2768942443UL,
                901097722UL, 1119000684UL, 3686517206UL, 2898065728UL, 853044451UL, 1172266101UL, 3705015759UL, 2882616665UL,
                651767980UL, 1373503546UL, 3369554304UL, 3218104598UL, 565507253UL, 1454621731UL, 3485111705UL, 3099436303UL,
                671266974UL, 1594198024UL, 3322730930UL, 2970347812UL, 795835527UL, 1483230225UL, 3244367275UL, 3060149565UL,
                1994146192UL, 31158534UL, 2563907772UL, 4023717930UL, 1907459465UL, 112637215UL, 2680153253UL, 3904427059UL,
                2013776290UL, 251722036UL, 2517215374UL, 3775830040UL, 2137656763UL, 141376813UL, 2439277719UL, 3865271297UL,
                1802195444UL, 476864866UL, 2238001368UL, 4066508878UL, 1812370925UL, 453092731UL, 2181625025UL, 4111451223UL,
                1706088902UL, 314042704UL, 2344532202UL, 4240017532UL, 1658658271UL, 366619977UL, 2362670323UL, 4224994405UL,
                1303535960UL, 984961486UL, 2747007092UL, 3569037538UL, 1256170817UL, 1037604311UL, 2765210733UL, 3554079995UL,
                1131014506UL, 879679996UL, 2909243462UL, 3663771856UL, 1141124467UL, 855842277UL, 2852801631UL, 3708648649UL,
                1342533948UL, 654459306UL, 3188396048UL, 3373015174UL, 1466479909UL, 544179635UL, 3110523913UL, 3462522015UL,
                1591671054UL, 702138776UL, 2966460450UL, 3352799412UL, 1504918807UL, 783551873UL, 3082640443UL, 3233442989UL,
                3988292384UL, 2596254646UL, 62317068UL, 1957810842UL, 3939845945UL, 2647816111UL, 81470997UL, 1943803523UL,
                3814918930UL, 2489596804UL, 225274430UL, 2053790376UL, 3826175755UL, 2466906013UL, 167816743UL, 2097651377UL,
                4027552580UL, 2265490386UL, 503444072UL, 1762050814UL, 4150417245UL, 2154129355UL, 426522225UL, 1852507879UL,
                4275313526UL, 2312317920UL, 282753626UL, 1742555852UL, 4189708143UL, 2394877945UL, 397917763UL, 1622183637UL,
                3604390888UL, 2714866558UL, 953729732UL, 1340076626UL, 3518719985UL, 2797360999UL, 1068828381UL, 1219638859UL,
                3624741850UL, 2936675148UL, 906185462UL, 1090812512UL, 3747672003UL, 2825379669UL, 829329135UL, 1181335161UL,
                3412177804UL, 3160834842UL, 628085408UL, 1382605366UL, 3423369109UL, 3138078467UL, 570562233UL, 1426400815UL,
                3317316542UL, 2998733608UL, 733239954UL, 1555261956UL, 3268935591UL, 3050360625UL, 752459403UL, 1541320221UL,
                2607071920UL, 3965973030UL, 1969922972UL, 40735498UL, 2617837225UL, 3943577151UL, 1913087877UL, 83908371UL,
                2512341634UL, 3803740692UL, 2075208622UL, 213261112UL, 2463272603UL, 3855990285UL, 2094854071UL, 198958881UL,
                2262029012UL, 4057260610UL, 1759359992UL, 534414190UL, 2176718541UL, 4139329115UL, 1873836001UL, 414664567UL,
                2282248934UL, 4279200368UL, 1711684554UL, 285281116UL, 2405801727UL, 4167216745UL, 1634467795UL, 376229701UL,
                2685067896UL, 3608007406UL, 1308918612UL, 956543938UL, 2808555105UL, 3495958263UL, 1231636301UL, 1047427035UL,
                2932959818UL, 3654703836UL, 1088359270UL, 936918000UL, 2847714899UL, 3736837829UL, 1202900863UL, 817233897UL,
                3183342108UL, 3401237130UL, 1404277552UL, 615818150UL, 3134207493UL, 3453421203UL, 1423857449UL, 601450431UL,
                3009837614UL, 3294710456UL, 1567103746UL, 711928724UL, 3020668471UL, 3272380065UL, 1510334235UL, 755167117UL}

            ''' <summary>
            ''' Strings are hashed as code page 1252 bytes. Characters outside that page become "?"
            ''' before hashing.
            ''' </summary>
            Private Shared ReadOnly encoder As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)
            ''' <summary>
            ''' Used both as the starting register value and as the final XOR mask.
            ''' </summary>
            Private Shared ReadOnly allOnes As ULong = &HFFFFFFFFL

            ' Summary: 
            ' Create CRC32 hash of a file
            '
            ' Parameters:
            '   fileName: the path of the file to be hashed
            Public Function CRC(fileName As String) As String
                ' Errors opening or reading the file give Nothing.
                Dim fs As System.IO.FileStream = Nothing
                Try
                    fs = New System.IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                    Dim hash = Me.CRC(fs)
                    fs.Close()
                    Return hash
                Catch ex As Exception
                    If fs IsNot Nothing Then fs.Close()
                    Return Nothing
                End Try
            End Function

            ' Summary: 
            ' Create CRC32 hash of a stream
            '
            ' Parameters:
            '   stream: the data to be hashed
            Public Function CRC(ByVal st As Stream) As String
                ' Requires a stream that supports Length and Position. It hashes from 0 to the
                ' end, whatever the current position.
                Return CRC(st, 0, st.Length)
            End Function

            ' Summary: 
            ' Create CRC32 hash of a stream
            '
            ' Parameters:
            '   beginPosition: the position of the stream to being hashing
            '   length: number of bytes in the stream to be hashed
            Public Function CRC(ByVal st As Stream, ByVal beginPosition As Long, ByVal length As Long) As String

                Dim curByte As Byte
                Dim endPosition As Long

                ' Calculate our CRC
                Dim crc32Result As ULong = allOnes
                Dim stseek As Long = st.Position
                endPosition = beginPosition + length
                ' The requested range must lie inside the stream. Exceeding it throws before
                ' anything is read.
                If endPosition > st.Length Then
                    Throw New Exception("Out of bounds. beginposition + length is greater than the length of the Stream")
                End If
                Try
                    'set the position of the stream which is going to be crc'd to the beginposition.
                    st.Position = beginPosition
                    ' The register shifts right 8 bits per byte, and the table supplies the
                    ' remainder for the byte shifted out.
                    Dim bst As New BufferedStream(st)

                    For i = beginPosition To endPosition - 1
                        curByte = System.Convert.ToByte(bst.ReadByte())
                        crc32Result = (crc32Result >> 8) Xor crcLookup((crc32Result And &HFF) Xor curByte)
                    Next
                Catch ex As Exception
                    Console.WriteLine(ex.ToString())
                    Throw
                Finally
                    'set the stream's position back to what it was before.
                    st.Position = stseek
                End Try

                ' X8 always gives 8 digits, e.g. a result of &H1A2B becomes "00001A2B".
                Return (crc32Result Xor allOnes).ToString("X8").ToUpper()

            End Function

            ' Summary: 
            ' Return the hash of a string
            '
            ' Parameters:
            '   text: the string to be hashed
            Public Function GetHashForString(ByVal text As String) As String
                ' Throws if text is Nothing.
                Dim bytes As Byte() = encoder.GetBytes(text)
                Return Me.CRC(bytes)
            End Function

            ' Summary: 
            ' Create CRC32 hash of a byte array
            '
            ' Parameters:
            '   by: the data to be hashed
            Public Function CRC(by() As Byte) As String

                ' Calculate our CRC
                Dim crc32Result As ULong = allOnes
                Dim endPosition As Long = by.Length

                ' Same step as the stream version, so equal bytes give equal results from either
                ' overload.
                For i = 0 To endPosition - 1
                    crc32Result = (crc32Result >> 8) Xor crcLookup((crc32Result And &HFF) Xor by(i))
                Next

                Return (crc32Result Xor allOnes).ToString("X8").ToUpper()

            End Function
        End Class
    End Class

End Namespace
