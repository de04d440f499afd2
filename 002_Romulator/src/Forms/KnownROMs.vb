Namespace Forms
Partial Class KnownROMs
    Private Sub KnownROMs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' we really want this form to act like a dialog, so lets set the
        ' accept and cancel buttons. The cancel will just be the same as the accept.
        AcceptButton = graBottom.Button1
        ' Escape then closes the form the same way Close does.
        CancelButton = graBottom.Button1

        AddSystem("Gameboy Advance", "GBA")
        AddSystem("Gameboy Colour", "GBC")
        AddSystem("Nintendo DS", "NDS")
        AddSystem("Playstation Portable", "PSP")
        AddSystem("Wonderswan", "WSX")

        ' Setting the index raises SelectedIndexChanged, which fills the list, so this must follow
        ' the AddSystem calls.
        cboSystem.SelectedIndex = 0 ' GBA

    End Sub


    ''' <summary>
    ''' systemCode must match the Rom.System codes exactly, or that system lists no ROMs.
    ''' </summary>
    Private Sub AddSystem(ByVal name As String, ByVal systemCode As String)

        Dim sys As New SystemEntry()
        sys.Name = name
        sys.SystemCode = systemCode
        cboSystem.Items.Add(sys)
    End Sub


    Private Sub cboSystem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSystem.SelectedIndexChanged
        DisplayROMs(cboSystem.SelectedItem)
    End Sub

    Private Sub DisplayROMs(ByVal system As SystemEntry)


        lvwROMs.BeginUpdate()
        lvwROMs.Items.Clear()

        For Each rom As Types.Rom In Core.Database.RomsList


            If rom.System = system.SystemCode Then

                AddROM(rom)
            End If

        Next

        ' Sorting compares the ID column as text, so "10" comes before "9".
        lvwROMs.Sorting = SortOrder.Ascending
        lvwROMs.Sort()

        lvwROMs.EndUpdate()

    End Sub

    Private Sub AddROM(ByVal rom As Types.Rom)
        Dim item As New ListViewItem(rom.Number)
        item.SubItems.Add(rom.Name)
        item.SubItems.Add(rom.Region)
        item.SubItems.Add(rom.Dumper)

        lvwROMs.Items.Add(item)
    End Sub

    Public Class SystemEntry
        Public Name As String = ""
        Public SystemCode As String = ""

        ''' <summary>
        ''' The combo box shows this text.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Name
        End Function

    End Class
End Class
End Namespace
