''' <summary>
''' Tests the calendar window both on its own and when it is opened from the bar; Dispose closes all
''' open forms after each test.
''' </summary>
Public Class CalendarTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
    End Sub

    <Fact>
    Public Sub OpensCentredOnTodayAndTodayAndCloseWork()
        Dim calendar = FreeSpaceBar2.My.MyProject.Forms.FSBCalendar
        calendar.Show()
        Application.DoEvents()
        Dim screen = System.Windows.Forms.Screen.PrimaryScreen.Bounds
        ' Centring is checked within one pixel to allow for rounding.
        Assert.InRange(calendar.Left, (screen.Width - calendar.Width) \ 2 - 1, (screen.Width - calendar.Width) \ 2 + 1)
        Assert.InRange(calendar.Top, (screen.Height - calendar.Height) \ 2 - 1, (screen.Height - calendar.Height) \ 2 + 1)
        Assert.Equal(Today, calendar.MonthCalendar1.SelectionStart.Date)

        calendar.MonthCalendar1.SetDate(Today.AddMonths(-3))
        calendar.CMD_Today1.PerformClick()
        Assert.Equal(Today, calendar.MonthCalendar1.SelectionStart.Date)

        calendar.CMD_CalClose1.PerformClick()
        Assert.True(calendar.IsDisposed)
    End Sub

    <Fact>
    Public Sub CalendarFromTheBarShowsARunningClock()
        ' Maps C to the root folder.
        Dim form = StartBar("C=/")
        form.CMD_Calendar.PerformClick()
        Dim calendar = Application.OpenForms.OfType(Of FreeSpaceBar2.FSBCalendar)().Single()
        Dim label = calendar.LabelTime
        Assert.True(label.Visible)
        Assert.True(calendar.ClientRectangle.Contains(label.Bounds))
        For Each ctl As Control In {calendar.MonthCalendar1, calendar.CMD_Today1, calendar.CMD_CalClose1}
            Assert.False(ctl.Bounds.IntersectsWith(label.Bounds), ctl.Name)
        Next

        Dim waited = Stopwatch.StartNew()
        ' Waits up to three seconds for the clock timer to fill the label.
        Do While label.Text = "" And waited.ElapsedMilliseconds < 3000
            Application.DoEvents()
        Loop
        Dim shown = Regex.Match(label.Text, "^ Time:  (\d\d:\d\d:\d\d)$")
        Assert.True(shown.Success, label.Text)
        ' Taken modulo a day so a midnight rollover still counts: a label of 23:59:59 read at
        ' 00:00:01 gives -86398 + 86400 = 2 seconds.
        Assert.InRange(((Now.TimeOfDay - TimeSpan.Parse(shown.Groups(1).Value)).TotalSeconds + 86400) Mod 86400, 0, 5)

        calendar.Close()
        ' Closing the window must also stop its clock timer.
        Assert.False(calendar.Timer2.Enabled)
    End Sub
End Class
