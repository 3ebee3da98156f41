<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class FSBCalendar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents CMD_Today As System.Windows.Forms.Button
	Public WithEvents CMD_CalClose As System.Windows.Forms.Button
	Public WithEvents Calendar1 As AxMSACAL.AxCalendar
	Public WithEvents LabelTime As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
        Me.CMD_CalClose1 = New System.Windows.Forms.Button
        Me.CMD_Today1 = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelTime = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(1, 1)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 0
        '
        'CMD_CalClose1
        '
        Me.CMD_CalClose1.Location = New System.Drawing.Point(1, 168)
        Me.CMD_CalClose1.Name = "CMD_CalClose1"
        Me.CMD_CalClose1.Size = New System.Drawing.Size(75, 23)
        Me.CMD_CalClose1.TabIndex = 1
        Me.CMD_CalClose1.Text = "Close"
        Me.CMD_CalClose1.UseVisualStyleBackColor = True
        '
        'CMD_Today1
        '
        Me.CMD_Today1.Location = New System.Drawing.Point(104, 168)
        Me.CMD_Today1.Name = "CMD_Today1"
        Me.CMD_Today1.Size = New System.Drawing.Size(75, 23)
        Me.CMD_Today1.TabIndex = 2
        Me.CMD_Today1.Text = "Today"
        Me.CMD_Today1.UseVisualStyleBackColor = True
        '
        'LabelTime
        '
        Me.LabelTime.Location = New System.Drawing.Point(1, 196)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(178, 17)
        Me.LabelTime.TabIndex = 3
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'FSBCalendar
        '
        Me.ClientSize = New System.Drawing.Size(185, 216)
        Me.Controls.Add(Me.LabelTime)
        Me.Controls.Add(Me.CMD_Today1)
        Me.Controls.Add(Me.CMD_CalClose1)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Name = "FSBCalendar"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents CMD_CalClose1 As System.Windows.Forms.Button
    Friend WithEvents CMD_Today1 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
