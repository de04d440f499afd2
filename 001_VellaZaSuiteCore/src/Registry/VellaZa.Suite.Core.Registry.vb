Imports Microsoft.Win32

Namespace Registry

    Public Class Common

        ' Summary: 
        ' Gets the windows application path, by first looking in the registry.
        '
        ' Parameters:
        '   executableFilename: the name of the executable file (i.e. notepad.exe)
        Public Shared Function GetExecutablePath(ByVal executableFilename As String) As String
            'Validate that the string is not null
            If executableFilename Is Nothing Then
                Return Nothing
            End If

            If executableFilename.Length = 0 Then
                Return ""
            End If

            Dim path As String = ""

            Try
                ' Looks up the executable's App Paths key under HKLM. The key's default (unnamed)
                ' value holds the full path.
                Dim SubKey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\App Paths\" & executableFilename, False)

                If SubKey IsNot Nothing Then
                    path = CStr(SubKey.GetValue(""))
                    SubKey.Close()
                    Return path
                End If
            Catch e As Exception
            Finally

            End Try
            ' Reached when the key is missing or any error occurs.
            Return Nothing
        End Function

        ' Summary: 
        ' Runs the application specified up system launch.
        '
        ' Returns:
        '   Boolean: true if the action was successful, false otherwise
        '
        ' Parameters:
        '   name: the name of the regkey value (i.e. if it is firefox the name may be firefox web browser)
        '   fileName: the path of the executable file
        '   enable: false to disable the app running at startup, true to enable.
        Public Shared Function StartWithWindows(name As String, fileName As String, enable As Boolean) As Boolean
            Dim regkey As RegistryKey = Nothing
            Dim bReturnValue As Boolean = False

            Try

                ' Per-user Run key, opened writable. If it cannot be opened, the resulting
                ' exception makes the function return False.
                regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)

                If enable = True Then
                    ' An existing value with the same name is overwritten.
                    regkey.SetValue(name, fileName)
                    bReturnValue = True
                Else
                    ' The False argument makes deleting a missing value a no-op, so disabling an
                    ' entry that is absent still returns True.
                    regkey.DeleteValue(name, False)
                    bReturnValue = True
                End If
            Catch ex As Exception
                bReturnValue = False
            Finally
                ' The key is closed on both the success and the failure path.
                If regkey IsNot Nothing Then regkey.Close()
            End Try

            Return bReturnValue
        End Function

        ' Summary: 
        ' Check whether the current user is starting with windows
        '
        ' Returns:
        '   Boolean: true if the application is starting with windows, otherwise false.
        '
        ' Parameters:
        '   name: name of the regkey value
        Public Shared Function DoesStartWithWindows(name As String) As Boolean
            If (name Is Nothing OrElse name.Length = 0) Then
                ' Nothing in a Boolean function returns False.
                Return Nothing
            End If
            Dim regkey As RegistryKey = Nothing
            Dim regValue As Object = Nothing
            Try
                regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", False)
                regValue = regkey.GetValue([name], Nothing)
            Catch ex As Exception
            Finally
                If regkey IsNot Nothing Then regkey.Close()
            End Try

            ' Only the value's presence is checked, not whether it names any particular path.
            ' Errors also give False.
            Return regValue IsNot Nothing
        End Function

    End Class

End Namespace
