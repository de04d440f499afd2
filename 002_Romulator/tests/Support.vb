' A base class for the window tests. The constructor resets the settings file, the catalogue and
' Settings.Main, so each test starts from the defaults. Its helpers make ROM files, write
' catalogue lines, open the main window and pump the message loop while waiting, so that Invoke
' calls from the scan thread can run. WinForms timers close message boxes and dialogs from inside
' their modal loops. Dispose disposes every open form. Parallel test runs are switched off because
' the tests share the data folder, Settings.Main and Application.OpenForms. LocalSite is a small
' loopback HTTP server that records each URL and answers with the text from a callback.
Imports Romulator.Common

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts with no settings file, the given catalogue and fresh ROM folders, and closes
''' the windows it opened.
''' </summary>
Public MustInherit Class RomulatorTest
    Implements IDisposable

    ''' <summary>
    ''' Field initialisers run before the constructor body, so every test gets two new folders with
    ''' GUID names.
    ''' </summary>
    Protected ReadOnly Source As String = NewFolder()
    Protected ReadOnly Destination As String = NewFolder()
    Friend Main As Romulator.Forms.Main

    Protected Sub New()
        ' The folder must exist before OpenMain calls Settings.Save. The two deletes leave no
        ' settings file and no catalogue behind.
        Locations.InitialiseApplicationDirectories()
        IO.File.Delete(Locations.File.Settings)
        IO.File.Delete(Locations.File.Database)
        ' A new object, because Settings.Main is shared and earlier tests changed it.
        Settings.Main = New Settings.MainSettings()
    End Sub

    Protected Shared Function NewFolder() As String
        ' The "N" format gives 32 hex digits without dashes.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "romulator-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(path)
        Return path
    End Function

    ''' <summary>
    ''' Writes a file of the given size into the source folder and returns its CRC32.
    ''' </summary>
    Protected Function MakeRom(ByVal name As String, ByVal size As Integer) As String
        ' The upper bound is size − 1, so the array holds exactly size bytes. A size of 0 gives an
        ' empty array.
        Dim bytes(size - 1) As Byte
        ' Seeding with the name's hash makes the same name give the same bytes within a process,
        ' so different names usually give different CRCs.
        Call New Random(name.GetHashCode()).NextBytes(bytes)
        ' Creates any subfolder in the name, such as "sub".
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.Combine(Source, name)))
        IO.File.WriteAllBytes(IO.Path.Combine(Source, name), bytes)
        ' The CRC is formatted by the same crc32 class, so it can be compared with the catalogue's
        ' CRC field.
        Return New VellaZa.Suite.Core.Cryptography.Hashing.crc32().CRC(bytes)
    End Function

    ''' <summary>
    ''' One catalogue line: number, name, region, dumper, crc, extra, system, system name, extension.
    ''' </summary>
    Protected Shared Sub WriteCatalogue(ParamArray ByVal roms As String()())
        ' Each array becomes one line, with its fields joined by tabs.
        IO.File.WriteAllLines(Locations.File.Database, roms.Select(Function(fields) String.Join(ControlChars.Tab, fields)))
    End Sub

    Protected Sub OpenMain()
        ' Writes the test's settings to the settings file before the window is created.
        Settings.Save()
        Main = New Romulator.Forms.Main()
        Main.Show()
        ' Lets the window's pending messages, such as loading and first painting, run before the
        ' test goes on.
        Application.DoEvents()
    End Sub

    Protected ReadOnly Property Log As String
        Get
            ' Joining the rows with line feeds lets Assert.Contains match one row, or part of it,
            ' as a substring.
            Return String.Join(vbLf, Main.lvwLog.Items.Cast(Of ListViewItem).Select(Function(item) item.SubItems(1).Text))
        End Get
    End Property

    Protected ReadOnly Property LastLogIcon As Integer
        Get
            ' Needs at least one log row.
            Return Main.lvwLog.Items(Main.lvwLog.Items.Count - 1).ImageIndex
        End Get
    End Property

    ''' <summary>
    ''' Presses Start and lets the window run until the scan hands the button back.
    ''' </summary>
    Protected Sub Scan()
        Main.cmdStart.PerformClick()
        ' The scan sets the button back to "Start" when it ends, whether it finished or stopped.
        WaitFor(Function() Main.cmdStart.Text = "Start")
    End Sub

    ''' <summary>
    ''' Clicks or double-clicks a control that has no PerformClick, as the mouse does.
    ''' </summary>
    Protected Shared Sub OnClick(ByVal target As Control)
        ' Control.OnClick is protected, so it is called through reflection.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    Protected Shared Sub OnDoubleClick(ByVal target As Control)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    Protected Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        ' Gives up after 60 seconds with a TimeoutException, instead of hanging.
        Dim deadline As DateTime = DateTime.Now.AddSeconds(60)
        While Not condition()
            If DateTime.Now > deadline Then Throw New TimeoutException()
            ' The test holds the UI thread. Without DoEvents, the scan thread's Invoke calls would
            ' wait forever and the condition would never change.
            Application.DoEvents()
            ' The short sleep keeps the wait from spinning at full speed.
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Runs the action, closing every message box it shows; returns their captions.
    ''' </summary>
    Protected Shared Function MessageBoxCaptions(ByVal action As Action) As List(Of String)
        Dim captions As New List(Of String)
        ' A WinForms timer ticks on the UI thread, even inside a message box's modal loop. That is
        ' what closes a box while action is blocked in Show.
        Using closer As New Timer() With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        ' Message boxes are recognised by their form type's name.
                                        ' ToList copies them first, because closing changes
                                        ' OpenForms.
                                        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                            captions.Add(box.Text)
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            ' Disposing the timer at the end of the Using block stops any further ticks.
            action()
        End Using
        Return captions
    End Function

    ''' <summary>
    ''' Opens a dialog with open and, once it shows, hands it to use, which closes it.
    ''' </summary>
    Protected Shared Sub InDialog(Of T As Form)(ByVal open As Action, ByVal use As Action(Of T))
        Dim failure As Exception = Nothing
        Using opener As New Timer() With {.Interval = 50}
            AddHandler opener.Tick, Sub()
                                        ' Waits for the first open form of type T, and only once
                                        ' it is visible.
                                        Dim dialog As T = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                        If dialog Is Nothing OrElse Not dialog.Visible Then Return
                                        ' Stops the timer first, so use runs once.
                                        opener.Stop()
                                        Try
                                            ' The exception is kept and rethrown after open
                                            ' returns, so it reaches the test and does not escape
                                            ' from the timer event.
                                            use(dialog)
                                        Catch ex As Exception
                                            failure = ex
                                        End Try
                                        ' Closing a dialog that use left open ends its ShowDialog,
                                        ' so open can return.
                                        If dialog.Visible Then dialog.Close()
                                    End Sub
            opener.Start()
            open()
        End Using
        ' The original exception is kept as the inner exception.
        If failure IsNot Nothing Then Throw New Exception("In the dialog: " & failure.Message, failure)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the forms first, because disposing them changes OpenForms during the loop.
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            window.Dispose()
        Next
        ' Processes the messages that disposing the forms queued.
        Application.DoEvents()
    End Sub

End Class

''' <summary>
''' A site on this machine that answers every request with the text respond gives for its URL;
''' Proxy routes the program's web requests to it.
''' </summary>
Friend Class LocalSite
    Implements IDisposable

    ''' <summary>
    ''' Port 0 lets the system choose a free port, which Proxy reads back.
    ''' </summary>
    Private ReadOnly listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
    Friend ReadOnly Requests As New List(Of String)

    Friend Sub New(ByVal respond As Func(Of String, String))
        listener.Start()
        Dim server As New Threading.Thread(Sub()
                                                Try
                                                    While True
                                                        ' Each connection carries one request. The reply
                                                        ' says "Connection: close" and the Using block
                                                        ' closes the socket.
                                                        Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient(), stream As IO.Stream = client.GetStream()
                                                            Dim reader As New IO.StreamReader(stream)
                                                            ' The second word of the request line is the target.
                                                            ' When the client goes through a proxy, that target
                                                            ' is the full URL.
                                                            Dim url As String = reader.ReadLine().Split(" "c)(1)
                                                            ' Skips the headers up to the blank line. In Visual
                                                            ' Basic, Nothing compares equal to "", so the end of
                                                            ' the stream also ends the loop.
                                                            While reader.ReadLine() <> ""
                                                            End While
                                                            ' The lock is needed because the server thread adds
                                                            ' to this list while the test thread reads it.
                                                            SyncLock Requests
                                                                Requests.Add(url)
                                                            End SyncLock
                                                            Dim body As Byte() = Text.Encoding.UTF8.GetBytes(respond(url))
                                                            ' Content-Length is counted in UTF-8 bytes, not
                                                            ' characters, so bodies with characters outside
                                                            ' ASCII are sent whole.
                                                            Dim head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                                                            stream.Write(head, 0, head.Length)
                                                            stream.Write(body, 0, body.Length)
                                                        End Using
                                                    End While
                                                Catch ex As Exception
                                                End Try
                                            End Sub) With {.IsBackground = True}
        ' A background thread does not keep the process running after the tests finish.
        server.Start()
    End Sub

    Friend ReadOnly Property Proxy As Net.WebProxy
        Get
            ' Builds a new WebProxy on the port the listener actually got.
            Return New Net.WebProxy("http://127.0.0.1:" & CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the listener makes AcceptTcpClient throw, which ends the server loop through
        ' its empty Catch.
        listener.Stop()
    End Sub

End Class
