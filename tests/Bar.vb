<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the bar as the program does, on drives that WIN32_DRIVES names for the Windows API
''' stand-in, and drives its controls.
''' </summary>
Module Bar

    Public ReadOnly IniFile As String = Path.Combine(Path.GetDirectoryName(GetType(FreeSpaceBar2.Form1).Assembly.Location), "FreeSpaceBar.ini")

    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Private Declare Function closeFd Lib "libc" Alias "close" (ByVal fd As Integer) As Integer

    Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    Function StartBar(ByVal drives As String) As FreeSpaceBar2.Form1
        Environment.SetEnvironmentVariable("WIN32_DRIVES", drives)
        Dim form As New FreeSpaceBar2.Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Sub CloseForms()
        For Each open In Application.OpenForms.Cast(Of Form)().ToList()
            open.Close()
        Next
    End Sub

    ''' <summary>Raises a mouse event on a control, as a press of that mouse button does.</summary>
    Sub Mouse(ByVal ctl As Control, ByVal what As String, ByVal button As MouseButtons, Optional ByVal x As Integer = 0, Optional ByVal y As Integer = 0)
        GetType(Control).GetMethod(what, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {New MouseEventArgs(button, 1, x, y, 0)})
    End Sub

    Sub Tick(ByVal timer As Timer)
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(timer, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>What the Windows API stand-in writes on standard error while action runs.</summary>
    Function StandardError(ByVal action As Action) As String
        Dim logFile As String = Path.GetTempFileName()
        Dim saved As Integer = dup(2)
        Using stream As New FileStream(logFile, FileMode.Create)
            dup2(stream.SafeFileHandle.DangerousGetHandle().ToInt32(), 2)
            Try
                action()
            Finally
                dup2(saved, 2)
                closeFd(saved)
            End Try
        End Using
        StandardError = File.ReadAllText(logFile)
        File.Delete(logFile)
    End Function

End Module
