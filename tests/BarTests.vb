''' <summary>
''' Tests the bar end to end. Each test starts a fresh bar through Restart on two drives, a fixed C
''' on one temporary folder and N on another, then clicks or raises mouse events on the bar's
''' controls. It checks the texts, colours, layout and stored settings, and what is written on
''' standard error. The constructor deletes the ini file so each test begins from default settings.
''' Dispose closes every open form and removes both folders.
''' </summary>
Public Class BarTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own empty folders; Directory.Delete without recursion throws if anything
    ''' is left in them.
    ''' </summary>
    Private ReadOnly fixedFolder As String = NewFolder()
    Private ReadOnly remoteFolder As String = NewFolder()
    Private form As FreeSpaceBar2.Form1

    Public Sub New()
        ' xUnit builds a new instance for each test, so this runs before every test.
        File.Delete(IniFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
        Directory.Delete(fixedFolder)
        Directory.Delete(remoteFolder)
    End Sub

    Private Function Restart() As FreeSpaceBar2.Form1
        If form IsNot Nothing Then form.Close()
        ' Drives are given as letter=folder pairs joined by ";"; N gets a "remote:" prefix, and
        ' the tests treat it as the network drive.
        form = StartBar("C=" & fixedFolder & ";N=remote:" & remoteFolder)
        Return form
    End Function

    Private Function ShownDrives() As String()
        ' Keeps the first three characters of each visible drive button in index order, so
        ' "C:\5120.0M" becomes "C:\".
        Return Enumerable.Range(0, form.CMD_Drives.Count()).Select(Function(i) form.CMD_Drives(i)).Where(Function(b) b.Visible).Select(Function(b) Left(b.Text, 3)).ToArray()
    End Function

    ''' <summary>
    ''' Checks that each visible control ends inside the client area and that no two visible
    ''' controls intersect; left and top edges are not checked.
    ''' </summary>
    Private Sub AssertNoOverlap()
        Dim shown = form.Controls.Cast(Of Control)().Where(Function(c) c.Visible).ToList()
        For Each a In shown
            Assert.True(a.Right <= form.ClientSize.Width And a.Bottom <= form.ClientSize.Height, a.Name)
            For Each b In shown.Where(Function(c) c IsNot a)
                Assert.False(a.Bounds.IntersectsWith(b.Bounds), a.Name & " overlaps " & b.Name)
            Next
        Next
    End Sub

    <Fact>
    Public Sub NetworkDrivesStayHiddenUntilNIsPressedAndTheChoiceSurvivesARestart()
        Restart()
        Assert.Equal(1, ShownDrives().Length)

        ' A restart still shows two drives, so the network choice is read back from the ini file.
        form.CMD_NetDrive.PerformClick()
        Assert.Equal({"C:\", "N:\"}, ShownDrives())
        Restart()
        Assert.Equal(2, ShownDrives().Length)

        form.CMD_NetDrive.PerformClick()
        Assert.Equal({"C:\"}, ShownDrives())
    End Sub

    <Fact>
    Public Sub MoveDragsTheBarAndTheNextStartRestoresIt()
        Restart()
        Dim start = form.Location
        ' A move with the left button held drags the form by the mouse offset; the mouse-up ends
        ' the drag, and the next start restores that location.
        Mouse(form.CMDMove, "OnMouseMove", MouseButtons.Left, 30, 20)
        Assert.Equal(New Point(start.X + 30, start.Y + 20), form.Location)
        Mouse(form.CMDMove, "OnMouseUp", MouseButtons.Left)

        Restart()
        Assert.Equal(New Point(start.X + 30, start.Y + 20), form.Location)
    End Sub

    <Fact>
    Public Sub ScreensaverButtonTurnsItOffAndOn()
        Restart()
        Dim said = StandardError(Sub() Mouse(form.CMD_ScrnSave, "OnMouseUp", MouseButtons.Left))
        Assert.Equal("screensaver inactive" & vbLf, said)
        ' Colours are compared through ToArgb because Color equality also compares whether the
        ' colour is named.
        Assert.Equal(Color.Red.ToArgb(), form.CMD_ScrnSave.BackColor.ToArgb())

        said = StandardError(Sub() Mouse(form.CMD_ScrnSave, "OnMouseUp", MouseButtons.Left))
        Assert.Equal("screensaver active" & vbLf, said)
        Assert.Equal(Color.Lime.ToArgb(), form.CMD_ScrnSave.BackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub ScreensaverNowActivatesAndStartsIt()
        Restart()
        ' The first press makes the screensaver inactive, so the following click has something to
        ' turn back on, and both lines must come in that order.
        Mouse(form.CMD_ScrnSave, "OnMouseUp", MouseButtons.Left)
        Dim said = StandardError(Sub() form.CMD_ScrnSaveOn.PerformClick())
        Assert.Equal("screensaver active" & vbLf & "screensaver started" & vbLf, said)
    End Sub

    <Fact>
    Public Sub VolumeMutesAndRestoresTheStartVolumeAlsoOnExit()
        Dim volume As Integer
        ' Sets a known start volume before the bar starts, so the tests can check that muting and
        ' exiting restore exactly this value.
        FreeSpaceBar2.Module1.waveOutSetVolume(0, &H80004000)
        Restart()
        Assert.Equal(1, FreeSpaceBar2.Module1.soundOn)

        Mouse(form.CMDVolume, "OnMouseUp", MouseButtons.Left)
        FreeSpaceBar2.Module1.waveOutGetVolume(0, volume)
        Assert.Equal({3, 0}, {FreeSpaceBar2.Module1.soundOn, volume})
        Assert.Equal("v", form.CMDVolume.Text)

        Mouse(form.CMDVolume, "OnMouseUp", MouseButtons.Left)
        FreeSpaceBar2.Module1.waveOutGetVolume(0, volume)
        Assert.Equal({1, &H80004000}, {FreeSpaceBar2.Module1.soundOn, volume})
        Assert.Equal("V", form.CMDVolume.Text)

        ' Mutes again so that the exit must do the restoring itself.
        Mouse(form.CMDVolume, "OnMouseUp", MouseButtons.Left)
        form.CMDExit.PerformClick()
        FreeSpaceBar2.Module1.waveOutGetVolume(0, volume)
        Assert.Equal(&H80004000, volume)
    End Sub

    <Fact>
    Public Sub ExitStopsTheRefreshAndClosesTheCalendarAndTheBar()
        Restart()
        form.CMD_Calendar.PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of FreeSpaceBar2.FSBCalendar)())

        form.CMDExit.PerformClick()
        Assert.False(form.Timer1.Enabled)
        Assert.True(form.IsDisposed)
        Assert.Empty(Application.OpenForms.Cast(Of Form)())
    End Sub

    <Fact>
    Public Sub TickShowsFreeSpaceCpuMemoryUptimeAndMoon()
        Restart()
        ' Calls OnTick directly, so the refresh runs without waiting for the timer.
        Tick(form.Timer1)

        Dim df As New Process With {.StartInfo = New ProcessStartInfo("df", "-B1 --output=avail " & fixedFolder) With {.RedirectStandardOutput = True, .UseShellExecute = False}}
        df.Start()
        ' df prints a header and then the free bytes; dividing by 1048576 gives megabytes, so
        ' 5368709120 bytes is 5120.0.
        Dim free = CLng(df.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)(1)) / 1048576
        Dim shown = Regex.Match(form.CMD_Drives(0).Text, "^C:\\(\d+\.\d)M$")
        Assert.True(shown.Success, form.CMD_Drives(0).Text)
        Assert.InRange(CDbl(shown.Groups(1).Value), free - 1, free + 1)

        Assert.Matches("^\d{1,3}%$", form.CMD_CPUUsage.Text)
        Assert.Matches("^\d+/\d+/\d+/\d+M$", form.CMD_I.Text)
        Assert.Matches("^\d+d \d\d:\d\d$", form.CMD_J.Text)
        Assert.Matches("^m:-?\d{1,3}$", form.CMD_Moon.Text)

        ' The moon shows +100 at full moon and -100 at new moon; the days to the next full moon
        ' say where in the 29.53-day cycle today stands.
        Dim nextFull = FreeSpaceBar2.Module1.NextFullMoon
        ' With a full moon 29.53 days away, 100 - 200 = -100 gives 2 * 100 - 100 = 100; at 14.765
        ' days away it gives -100; at 7.38 days it gives 0.
        Dim expected = 2 * Math.Abs(100 - 200 * (nextFull - Now).TotalDays / 29.53) - 100
        Assert.InRange(CInt(Mid(form.CMD_Moon.Text, 3)), expected - 10, expected + 10)

        ' A day-first date format gives the same moon.
        Dim moon = form.CMD_Moon.Text
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' en-GB puts the day first, so an equal moon and date show that the result does not rest
        ' on the culture's date order.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Try
            Tick(form.Timer1)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal({moon, nextFull.Date.ToString()}, {form.CMD_Moon.Text, FreeSpaceBar2.Module1.NextFullMoon.Date.ToString()})

        ' With more drives than buttons, each button shows one drive.
        form.Close()
        form = StartBar(String.Join(";", "CDEFGHIJKLMNOPQ".Select(Function(c) c & "=" & fixedFolder)))
        Tick(form.Timer1)
        ' Fifteen drives C to Q all share one folder; button 13, counted from C, must show P.
        Assert.Equal("P:\", Left(form.CMD_Drives(13).Text, 3))
    End Sub

    <Fact>
    Public Sub RowsButtonSwitchesBetweenOneAndTwoRows()
        Restart()
        ' Shows N as well, so both drive buttons are part of the overlap check.
        form.CMD_NetDrive.PerformClick()

        form.CMDRows.PerformClick()
        Assert.Equal("2r", form.CMDRows.Text)
        Assert.Equal(form.CMDExit.Top, form.CMD_CPUUsage.Top)
        Assert.Equal(form.CMDExit.Bottom, form.ClientSize.Height)
        AssertNoOverlap()

        form.CMDRows.PerformClick()
        Assert.Equal("1r", form.CMDRows.Text)
        ' With "1r" the CMD_I button sits directly below Exit and reaches the bottom of the client
        ' area.
        Assert.Equal(form.CMDExit.Bottom, form.CMD_I.Top)
        Assert.Equal(form.CMD_I.Bottom, form.ClientSize.Height)
        AssertNoOverlap()
    End Sub
End Class
