' Shows a month calendar with a running clock: on load it selects today's date, centers itself on
' the primary screen and comes to the front. Two close buttons shut the form, two Today buttons
' reset the calendar to the current date, and both timers rewrite the time label on each tick.
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class FSBCalendar
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.

        InitializeComponent()
    End Sub

	Private Sub CMD_CalClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CalClose.Click
		Me.Close()
	End Sub
	
	Private Sub CMD_Today_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Today.Click
		MonthCalendar1.SetDate(Now)
	End Sub
	
	Private Sub FSBCalendar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		MonthCalendar1.SetDate(Now)
		' Centering runs after the calendar date is set, and it only moves the form while its
		' window state is Normal.
		FreeSpaceBar2.Module1.CenterMe(Me)
		Me.BringToFront()
	End Sub
	
    Private Sub FSBCalendar_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stops Timer2 so that no later tick writes to LabelTime; Timer1 is not changed here.
        Timer2.Enabled = False
    End Sub
	
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		' In VB6 format strings nn means minutes, so a tick at 9:05:03 shows " Time:  09:05:03".
		LabelTime.Text = " Time:  " & VB6.Format(Now, "hh:nn:ss")
	End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)

    End Sub

    Private Sub CMD_CalClose1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CalClose1.Click
        Me.Close()
    End Sub

    Private Sub CMD_Today1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_Today1.Click
        MonthCalendar1.SetDate(Now)
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        LabelTime.Text = " Time:  " & VB6.Format(Now, "hh:nn:ss")
    End Sub

    Private Sub MonthCalendar1_DateChanged_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged

    End Sub
End Class
