' Holds the program's shared state: the open windows, the data-folder paths, thread-safe access to
' the main window's log and controls, and the XML-backed settings. Logging and Gui both go through
' OnMainThread, which reaches Forms.Main, so Forms.Main must be set before either is used from any
' thread. Settings.Save writes into Locations.Data, which InitialiseApplicationDirectories creates
' and must therefore run first. Settings.Main is a single shared object that Load replaces
' wholesale.
Imports Romulator.Enumerations

Namespace Common

    ''' <summary>
    ''' The open windows.
    ''' </summary>
    Friend Class Forms
        ''' <summary>
        ''' Logging and Gui read this field on every call. While it is Nothing they fail with
        ''' NullReferenceException.
        ''' </summary>
        Friend Shared Main As Global.Romulator.Forms.Main
        Friend Shared Settings As Global.Romulator.Forms.Settings
        Friend Shared About As Global.Romulator.Forms.About
        Friend Shared KnownROMs As Global.Romulator.Forms.KnownROMs
    End Class

    Friend Class Locations

        ''' <summary>
        ''' The program's data folder, in the user's application data folder.
        ''' </summary>
        Friend Shared ReadOnly Property Data As String
            Get
                ' The path is worked out on every read rather than cached.
                Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Romulator")
            End Get
        End Property

        Friend Shared Sub InitialiseApplicationDirectories()
            ' CreateDirectory does nothing if the folder already exists. It is needed before Save,
            ' because StreamWriter does not create missing folders.
            IO.Directory.CreateDirectory(Data)
        End Sub

        Friend Class File

            Friend Shared ReadOnly Property Settings As String
                Get
                    Return IO.Path.Combine(Data, "Settings.xml")
                End Get
            End Property

            Friend Shared ReadOnly Property Database As String
                Get
                    Return IO.Path.Combine(Data, "Roms.txt")
                End Get
            End Property

            ''' <summary>
            ''' 7-Zip's command-line program: beside the program where it is there, else the one on
            ''' the PATH.
            ''' </summary>
            Friend Shared ReadOnly Property SevenZip As String
                Get
                    Dim besideProgram As String = IO.Path.Combine(Application.StartupPath, "7z.exe")
                    ' The bare name "7z" leaves it to the process start to find the program on the
                    ' PATH.
                    Return If(IO.File.Exists(besideProgram), besideProgram, "7z")
                End Get
            End Property

        End Class

    End Class

    ''' <summary>
    ''' Rows of the main window's log. Callable from any thread.
    ''' </summary>
    Friend Class Logging

        Friend Shared Sub Add(ByVal type As LogType, ByVal text As String)
            Gui.OnMainThread(Sub()
                                 ' The time is on a 24-hour clock. The LogType value doubles as
                                 ' the row's image index, so Unknown shows icon 4.
                                 Dim item As New ListViewItem(DateTime.Now.ToString("HH:mm"), CInt(type))
                                 item.SubItems.Add(text)
                                 ' EnsureVisible scrolls the list so the newest row can be seen.
                                 Forms.Main.lvwLog.Items.Add(item).EnsureVisible()
                             End Sub)
        End Sub

        Friend Shared Sub EditLastLine(ByVal type As LogType, ByVal text As String)
            Gui.OnMainThread(Sub()
                                 ' Rewrites the last row in place, so at least one row must
                                 ' already exist. Otherwise Items(-1) throws.
                                 Dim item As ListViewItem = Forms.Main.lvwLog.Items(Forms.Main.lvwLog.Items.Count - 1)
                                 item.ImageIndex = CInt(type)
                                 item.SubItems(1).Text = text
                             End Sub)
        End Sub

    End Class

    ''' <summary>
    ''' The main window's status bar and Start button. Callable from any thread.
    ''' </summary>
    Friend Class Gui

        Friend Shared Sub OnMainThread(ByVal action As MethodInvoker)
            ' Invoke blocks the calling thread until the UI thread has run the action. On the UI
            ' thread the action simply runs directly.
            If Forms.Main.InvokeRequired Then Forms.Main.Invoke(action) Else action()
        End Sub

        Friend Shared Sub Status(ByVal text As String)
            ' Sets the status bar text through OnMainThread, so it can be called from a background
            ' thread.
            OnMainThread(Sub() Forms.Main.tssGeneral.Text = text)
        End Sub

        ''' <summary>
        ''' 0 to 100 shows the total progress bar at that value; -1 hides it.
        ''' </summary>
        Friend Shared Sub ProgressTotal(ByVal percent As Integer)
            OnMainThread(Sub()
                             ' Value is set only when the bar is shown. A ProgressBar rejects
                             ' values outside Minimum to Maximum, so -1 would throw.
                             Forms.Main.prgTotal.Visible = percent >= 0
                             If percent >= 0 Then Forms.Main.prgTotal.Value = percent
                         End Sub)
        End Sub

        Friend Shared Sub StartButtonState(ByVal text As String, ByVal enabled As Boolean)
            OnMainThread(Sub()
                             Forms.Main.cmdStart.Text = text
                             ' Text and Enabled change together in one UI-thread call, so the
                             ' button never shows one without the other.
                             Forms.Main.cmdStart.Enabled = enabled
                         End Sub)
        End Sub

    End Class

    ''' <summary>
    ''' The program's settings, kept as XML in the data folder.
    ''' </summary>
    Public Class Settings

        ''' <summary>
        ''' Load replaces this object, so code should read Settings.Main each time rather than keep
        ''' a reference to it.
        ''' </summary>
        Public Shared Main As New MainSettings

        ''' <summary>
        ''' Building an XmlSerializer is costly, so one instance serves every Load and Save.
        ''' </summary>
        Private Shared ReadOnly Serializer As New Xml.Serialization.XmlSerializer(GetType(MainSettings))

        Public Class MainSettings
            Public Folders As New FolderSettings
            Public Archive As New ArchiveSettings
            Public Naming As New NamingSettings
        End Class

        Public Class FolderSettings
            Public Source As String = ""
            Public Destination As String = ""
            Public CopyMode As CopyMode = CopyMode.None
            Public OverwriteExisting As Boolean
        End Class

        Public Class ArchiveSettings
            Public Enable As Boolean
            Public ArchiveType As ArchiveType = ArchiveType.Zip
            Public Compression As Integer = 5
            Public DeleteRom As Boolean
            Public DeleteRomToRecycleBin As Boolean
        End Class

        Public Class NamingSettings
            ''' <summary>
            ''' For a ROM 0123, Foo, Europe, v1.1 with extension nds and no dumper, this mask gives
            ''' "0123 - Foo (Europe)(v1.1).nds".
            ''' </summary>
            Public NamingMask As String = "%number% - %name% %region%%extra%%dumper%.%ext%"
        End Class

        ''' <summary>
        ''' Without a settings file the defaults stay.
        ''' </summary>
        Public Shared Sub Load()
            ' XmlSerializer builds a new MainSettings with its field initialisers, so an element
            ' missing from the file keeps its default value.
            If Not IO.File.Exists(Locations.File.Settings) Then Return
            Using reader As New IO.StreamReader(Locations.File.Settings)
                Main = CType(Serializer.Deserialize(reader), MainSettings)
            End Using
        End Sub

        Public Shared Sub Save()
            ' StreamWriter replaces any existing file and needs the data folder to exist.
            Using writer As New IO.StreamWriter(Locations.File.Settings)
                Serializer.Serialize(writer, Main)
            End Using
        End Sub

    End Class

End Namespace
