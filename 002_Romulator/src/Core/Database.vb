Imports Romulator.Common
Imports Romulator.Enumerations

Namespace Core

    ''' <summary>
    ''' The ROM catalogue: a text file in the data folder, one ROM a line, its fields separated by
    ''' tabs in this order: Number, Name, Region, Dumper, CRC, Extra, System, SystemReadable,
    ''' Extension.
    ''' </summary>
    Friend Class Database

        Private Const UpdateUrl As String = "http://software.author.example/?id=romulator&view=database"

        Friend Shared RomsList As New List(Of Types.Rom)

        Friend Shared Sub PopulateRomLists()
            RomsList.Clear()

            If IO.File.Exists(Locations.File.Database) Then
                For Each line As String In IO.File.ReadAllLines(Locations.File.Database)
                    Dim fields As String() = line.Split(ControlChars.Tab)
                    ' Lines without every field, such as blank ones, are not ROMs.
                    If fields.Length < 9 Then Continue For
                    RomsList.Add(New Types.Rom With {.Number = fields(0), .Name = fields(1), .Region = fields(2), .Dumper = fields(3), .CRC = fields(4),
                                                     .Extra = fields(5), .System = fields(6), .SystemReadable = fields(7), .Extension = fields(8)})
                Next
            Else
                Logging.Add(LogType.Warning, "The ROM database was not found. Use Help > Check for Updates > Database... to download it.")
            End If

            Common.Forms.Main.tssKnownROMs.Text = "Known ROMs: " & RomsList.Count.ToString("N0")
        End Sub

        ''' <summary>
        ''' The ROM whose CRC32 matches, written as the crc32 class writes it, or Nothing.
        ''' </summary>
        Friend Shared Function FindRomByCRC(ByVal crc As String) As Types.Rom
            Return RomsList.Find(Function(rom) rom.CRC = crc)
        End Function

        ''' <summary>
        ''' Fetches the catalogue from the update site, keeps it and reloads it.
        ''' </summary>
        Friend Shared Sub CheckForUpdate()
            Logging.Add(LogType.Information, "Downloading the ROM database ...")
            Try
                Using client As New Net.WebClient()
                    IO.File.WriteAllBytes(Locations.File.Database, client.DownloadData(UpdateUrl))
                End Using
            Catch ex As Exception
                Logging.EditLastLine(LogType.Failed, "The ROM database could not be downloaded: " & ex.Message)
                Return
            End Try

            PopulateRomLists()
            Logging.Add(LogType.Information, "The ROM database has been updated. " & RomsList.Count.ToString("N0") & " ROMs are now known.")
        End Sub

    End Class

End Namespace
