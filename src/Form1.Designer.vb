<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CMDVolume As System.Windows.Forms.Button
    Public WithEvents CMD_Calendar As System.Windows.Forms.Button
    Public WithEvents CMD_Moon As System.Windows.Forms.Button
    Public WithEvents CMD_ScrnSaveOn As System.Windows.Forms.Button
    Public WithEvents CMD_CPUUsage As System.Windows.Forms.Button
    Public WithEvents CMD_ScrnSave As System.Windows.Forms.Button
    Public WithEvents CMD_NetDrive As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_13 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_12 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_11 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_10 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_9 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_8 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_7 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_6 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_5 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_4 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_3 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_2 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_1 As System.Windows.Forms.Button
    Public WithEvents _CMD_Drives_0 As System.Windows.Forms.Button
    Public WithEvents CMDRows As System.Windows.Forms.Button
    Public WithEvents CMD_J As System.Windows.Forms.Button
    Public WithEvents CMD_I As System.Windows.Forms.Button
    Public WithEvents CMD_H As System.Windows.Forms.Button
    Public WithEvents CMD_G As System.Windows.Forms.Button
    Public WithEvents CMD_F As System.Windows.Forms.Button
    Public WithEvents CMD_E As System.Windows.Forms.Button
    Public WithEvents CMD_D As System.Windows.Forms.Button
    Public WithEvents CMD_C As System.Windows.Forms.Button
    Public WithEvents CMDMove As System.Windows.Forms.Button
    Public WithEvents CMDExit As System.Windows.Forms.Button
    Public WithEvents SysInfo1 As AxSysInfoLib.AxSysInfo
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents CMD_Drives As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMDVolume = New System.Windows.Forms.Button
        Me.CMD_Calendar = New System.Windows.Forms.Button
        Me.CMD_Moon = New System.Windows.Forms.Button
        Me.CMD_ScrnSaveOn = New System.Windows.Forms.Button
        Me.CMD_ScrnSave = New System.Windows.Forms.Button
        Me.CMD_NetDrive = New System.Windows.Forms.Button
        Me.CMDRows = New System.Windows.Forms.Button
        Me.CMD_J = New System.Windows.Forms.Button
        Me.CMD_I = New System.Windows.Forms.Button
        Me.CMDMove = New System.Windows.Forms.Button
        Me.CMDExit = New System.Windows.Forms.Button
        Me.CMD_CPUUsage = New System.Windows.Forms.Button
        Me._CMD_Drives_13 = New System.Windows.Forms.Button
        Me._CMD_Drives_12 = New System.Windows.Forms.Button
        Me._CMD_Drives_11 = New System.Windows.Forms.Button
        Me._CMD_Drives_10 = New System.Windows.Forms.Button
        Me._CMD_Drives_9 = New System.Windows.Forms.Button
        Me._CMD_Drives_8 = New System.Windows.Forms.Button
        Me._CMD_Drives_7 = New System.Windows.Forms.Button
        Me._CMD_Drives_6 = New System.Windows.Forms.Button
        Me._CMD_Drives_5 = New System.Windows.Forms.Button
        Me._CMD_Drives_4 = New System.Windows.Forms.Button
        Me._CMD_Drives_3 = New System.Windows.Forms.Button
        Me._CMD_Drives_2 = New System.Windows.Forms.Button
        Me._CMD_Drives_1 = New System.Windows.Forms.Button
        Me._CMD_Drives_0 = New System.Windows.Forms.Button
        Me.CMD_H = New System.Windows.Forms.Button
        Me.CMD_G = New System.Windows.Forms.Button
        Me.CMD_F = New System.Windows.Forms.Button
        Me.CMD_E = New System.Windows.Forms.Button
        Me.CMD_D = New System.Windows.Forms.Button
        Me.CMD_C = New System.Windows.Forms.Button
        Me.SysInfo1 = New AxSysInfoLib.AxSysInfo
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CMD_Drives = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        CType(Me.SysInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CMD_Drives, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMDVolume
        '
        Me.CMDVolume.AutoSize = True
        Me.CMDVolume.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CMDVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMDVolume.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMDVolume.Location = New System.Drawing.Point(232, -1)
        Me.CMDVolume.Name = "CMDVolume"
        Me.CMDVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMDVolume.Size = New System.Drawing.Size(25, 24)
        Me.CMDVolume.TabIndex = 34
        Me.CMDVolume.TabStop = False
        Me.CMDVolume.Text = "V"
        Me.CMDVolume.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMDVolume, "Toggel sound on/off")
        Me.CMDVolume.UseVisualStyleBackColor = False
        '
        'CMD_Calendar
        '
        Me.CMD_Calendar.AutoSize = True
        Me.CMD_Calendar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMD_Calendar.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_Calendar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_Calendar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Calendar.Location = New System.Drawing.Point(192, -1)
        Me.CMD_Calendar.Name = "CMD_Calendar"
        Me.CMD_Calendar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_Calendar.Size = New System.Drawing.Size(23, 24)
        Me.CMD_Calendar.TabIndex = 33
        Me.CMD_Calendar.Text = "c"
        Me.CMD_Calendar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMD_Calendar, " Display Monthly Calendar ")
        Me.CMD_Calendar.UseVisualStyleBackColor = False
        '
        'CMD_Moon
        '
        Me.CMD_Moon.AutoSize = True
        Me.CMD_Moon.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_Moon.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_Moon.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_Moon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Moon.Location = New System.Drawing.Point(144, -1)
        Me.CMD_Moon.Name = "CMD_Moon"
        Me.CMD_Moon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_Moon.Size = New System.Drawing.Size(49, 24)
        Me.CMD_Moon.TabIndex = 32
        Me.CMD_Moon.Text = "m:"
        Me.CMD_Moon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMD_Moon, "Moon phase ( - is waning)")
        Me.CMD_Moon.UseVisualStyleBackColor = False
        '
        'CMD_ScrnSaveOn
        '
        Me.CMD_ScrnSaveOn.AutoSize = True
        Me.CMD_ScrnSaveOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_ScrnSaveOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ScrnSaveOn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ScrnSaveOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ScrnSaveOn.Location = New System.Drawing.Point(120, -1)
        Me.CMD_ScrnSaveOn.Name = "CMD_ScrnSaveOn"
        Me.CMD_ScrnSaveOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ScrnSaveOn.Size = New System.Drawing.Size(29, 24)
        Me.CMD_ScrnSaveOn.TabIndex = 31
        Me.CMD_ScrnSaveOn.Text = "ss"
        Me.CMD_ScrnSaveOn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMD_ScrnSaveOn, "Turn on  screensaver.")
        Me.CMD_ScrnSaveOn.UseVisualStyleBackColor = False
        '
        'CMD_ScrnSave
        '
        Me.CMD_ScrnSave.AutoSize = True
        Me.CMD_ScrnSave.BackColor = System.Drawing.Color.LimeGreen
        Me.CMD_ScrnSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ScrnSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ScrnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ScrnSave.Location = New System.Drawing.Point(96, -1)
        Me.CMD_ScrnSave.Name = "CMD_ScrnSave"
        Me.CMD_ScrnSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ScrnSave.Size = New System.Drawing.Size(29, 24)
        Me.CMD_ScrnSave.TabIndex = 29
        Me.CMD_ScrnSave.Text = "so"
        Me.CMD_ScrnSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMD_ScrnSave, "Toggle screensaver active, green=active: red=INactive.")
        Me.CMD_ScrnSave.UseVisualStyleBackColor = False
        '
        'CMD_NetDrive
        '
        Me.CMD_NetDrive.AutoSize = True
        Me.CMD_NetDrive.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CMD_NetDrive.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NetDrive.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NetDrive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NetDrive.Location = New System.Drawing.Point(80, -1)
        Me.CMD_NetDrive.Name = "CMD_NetDrive"
        Me.CMD_NetDrive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NetDrive.Size = New System.Drawing.Size(23, 24)
        Me.CMD_NetDrive.TabIndex = 28
        Me.CMD_NetDrive.Text = "n"
        Me.CMD_NetDrive.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMD_NetDrive, "Toggle network drives.")
        Me.CMD_NetDrive.UseVisualStyleBackColor = False
        '
        'CMDRows
        '
        Me.CMDRows.AutoSize = True
        Me.CMDRows.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CMDRows.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMDRows.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDRows.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMDRows.Location = New System.Drawing.Point(208, -1)
        Me.CMDRows.Name = "CMDRows"
        Me.CMDRows.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMDRows.Size = New System.Drawing.Size(30, 24)
        Me.CMDRows.TabIndex = 13
        Me.CMDRows.TabStop = False
        Me.CMDRows.Text = "1R"
        Me.CMDRows.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMDRows, "Toggle 1 row or 2 row display.")
        Me.CMDRows.UseVisualStyleBackColor = False
        '
        'CMD_J
        '
        Me.CMD_J.AutoSize = True
        Me.CMD_J.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_J.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_J.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_J.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_J.Location = New System.Drawing.Point(16, 20)
        Me.CMD_J.Name = "CMD_J"
        Me.CMD_J.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_J.Size = New System.Drawing.Size(25, 17)
        Me.CMD_J.TabIndex = 9
        Me.CMD_J.TabStop = False
        Me.CMD_J.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMD_J, "Up Time in Days, hours:minutes")
        Me.CMD_J.UseVisualStyleBackColor = False
        '
        'CMD_I
        '
        Me.CMD_I.AutoSize = True
        Me.CMD_I.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_I.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_I.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_I.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_I.Location = New System.Drawing.Point(0, 20)
        Me.CMD_I.Name = "CMD_I"
        Me.CMD_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_I.Size = New System.Drawing.Size(25, 17)
        Me.CMD_I.TabIndex = 8
        Me.CMD_I.TabStop = False
        Me.CMD_I.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMD_I, "Memory: Total Physical, Available Physical, Total Pagefile, Available Pagefile.")
        Me.CMD_I.UseVisualStyleBackColor = False
        '
        'CMDMove
        '
        Me.CMDMove.AutoSize = True
        Me.CMDMove.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMDMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMDMove.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDMove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMDMove.Location = New System.Drawing.Point(40, -1)
        Me.CMDMove.Name = "CMDMove"
        Me.CMDMove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMDMove.Size = New System.Drawing.Size(43, 24)
        Me.CMDMove.TabIndex = 1
        Me.CMDMove.Text = "move"
        Me.CMDMove.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMDMove, "Click & hold left mouse button to move window.")
        Me.CMDMove.UseVisualStyleBackColor = False
        '
        'CMDExit
        '
        Me.CMDExit.AutoSize = True
        Me.CMDExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMDExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMDExit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMDExit.Location = New System.Drawing.Point(0, -1)
        Me.CMDExit.Margin = New System.Windows.Forms.Padding(1)
        Me.CMDExit.Name = "CMDExit"
        Me.CMDExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMDExit.Size = New System.Drawing.Size(41, 24)
        Me.CMDExit.TabIndex = 0
        Me.CMDExit.Text = "exit"
        Me.CMDExit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.CMDExit, "Left-click to exit, right-click for about box.")
        Me.CMDExit.UseVisualStyleBackColor = False
        '
        'CMD_CPUUsage
        '
        Me.CMD_CPUUsage.AutoSize = True
        Me.CMD_CPUUsage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_CPUUsage.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CPUUsage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CPUUsage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CPUUsage.Location = New System.Drawing.Point(40, 20)
        Me.CMD_CPUUsage.Name = "CMD_CPUUsage"
        Me.CMD_CPUUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CPUUsage.Size = New System.Drawing.Size(17, 17)
        Me.CMD_CPUUsage.TabIndex = 30
        Me.CMD_CPUUsage.TabStop = False
        Me.CMD_CPUUsage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMD_CPUUsage.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_13
        '
        Me._CMD_Drives_13.AutoSize = True
        Me._CMD_Drives_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_13, CType(13, Short))
        Me._CMD_Drives_13.Location = New System.Drawing.Point(459, 20)
        Me._CMD_Drives_13.Name = "_CMD_Drives_13"
        Me._CMD_Drives_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_13.Size = New System.Drawing.Size(13, 17)
        Me._CMD_Drives_13.TabIndex = 27
        Me._CMD_Drives_13.TabStop = False
        Me._CMD_Drives_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_13.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_12
        '
        Me._CMD_Drives_12.AutoSize = True
        Me._CMD_Drives_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_12, CType(12, Short))
        Me._CMD_Drives_12.Location = New System.Drawing.Point(445, 20)
        Me._CMD_Drives_12.Name = "_CMD_Drives_12"
        Me._CMD_Drives_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_12.Size = New System.Drawing.Size(13, 17)
        Me._CMD_Drives_12.TabIndex = 26
        Me._CMD_Drives_12.TabStop = False
        Me._CMD_Drives_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_12.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_11
        '
        Me._CMD_Drives_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_11, CType(11, Short))
        Me._CMD_Drives_11.Location = New System.Drawing.Point(429, 20)
        Me._CMD_Drives_11.Name = "_CMD_Drives_11"
        Me._CMD_Drives_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_11.Size = New System.Drawing.Size(13, 17)
        Me._CMD_Drives_11.TabIndex = 25
        Me._CMD_Drives_11.TabStop = False
        Me._CMD_Drives_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_11.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_10
        '
        Me._CMD_Drives_10.AutoSize = True
        Me._CMD_Drives_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_10, CType(10, Short))
        Me._CMD_Drives_10.Location = New System.Drawing.Point(483, -1)
        Me._CMD_Drives_10.Name = "_CMD_Drives_10"
        Me._CMD_Drives_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_10.Size = New System.Drawing.Size(13, 17)
        Me._CMD_Drives_10.TabIndex = 24
        Me._CMD_Drives_10.TabStop = False
        Me._CMD_Drives_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_10.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_9
        '
        Me._CMD_Drives_9.AutoSize = True
        Me._CMD_Drives_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_9, CType(9, Short))
        Me._CMD_Drives_9.Location = New System.Drawing.Point(467, -1)
        Me._CMD_Drives_9.Name = "_CMD_Drives_9"
        Me._CMD_Drives_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_9.Size = New System.Drawing.Size(13, 17)
        Me._CMD_Drives_9.TabIndex = 23
        Me._CMD_Drives_9.TabStop = False
        Me._CMD_Drives_9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_9.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_8
        '
        Me._CMD_Drives_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_8, CType(8, Short))
        Me._CMD_Drives_8.Location = New System.Drawing.Point(451, -1)
        Me._CMD_Drives_8.Name = "_CMD_Drives_8"
        Me._CMD_Drives_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_8.Size = New System.Drawing.Size(13, 17)
        Me._CMD_Drives_8.TabIndex = 22
        Me._CMD_Drives_8.TabStop = False
        Me._CMD_Drives_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_8.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_7
        '
        Me._CMD_Drives_7.AutoSize = True
        Me._CMD_Drives_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_7, CType(7, Short))
        Me._CMD_Drives_7.Location = New System.Drawing.Point(425, -1)
        Me._CMD_Drives_7.Name = "_CMD_Drives_7"
        Me._CMD_Drives_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_7.Size = New System.Drawing.Size(25, 17)
        Me._CMD_Drives_7.TabIndex = 21
        Me._CMD_Drives_7.TabStop = False
        Me._CMD_Drives_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_7.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_6
        '
        Me._CMD_Drives_6.AutoSize = True
        Me._CMD_Drives_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_6, CType(6, Short))
        Me._CMD_Drives_6.Location = New System.Drawing.Point(401, -1)
        Me._CMD_Drives_6.Name = "_CMD_Drives_6"
        Me._CMD_Drives_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_6.Size = New System.Drawing.Size(25, 17)
        Me._CMD_Drives_6.TabIndex = 20
        Me._CMD_Drives_6.TabStop = False
        Me._CMD_Drives_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_6.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_5
        '
        Me._CMD_Drives_5.AutoSize = True
        Me._CMD_Drives_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_5, CType(5, Short))
        Me._CMD_Drives_5.Location = New System.Drawing.Point(377, -1)
        Me._CMD_Drives_5.Name = "_CMD_Drives_5"
        Me._CMD_Drives_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_5.Size = New System.Drawing.Size(25, 17)
        Me._CMD_Drives_5.TabIndex = 19
        Me._CMD_Drives_5.TabStop = False
        Me._CMD_Drives_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_5.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_4
        '
        Me._CMD_Drives_4.AutoSize = True
        Me._CMD_Drives_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_4, CType(4, Short))
        Me._CMD_Drives_4.Location = New System.Drawing.Point(353, -1)
        Me._CMD_Drives_4.Name = "_CMD_Drives_4"
        Me._CMD_Drives_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_4.Size = New System.Drawing.Size(25, 17)
        Me._CMD_Drives_4.TabIndex = 18
        Me._CMD_Drives_4.TabStop = False
        Me._CMD_Drives_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_4.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_3
        '
        Me._CMD_Drives_3.AutoSize = True
        Me._CMD_Drives_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_3, CType(3, Short))
        Me._CMD_Drives_3.Location = New System.Drawing.Point(329, -1)
        Me._CMD_Drives_3.Name = "_CMD_Drives_3"
        Me._CMD_Drives_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_3.Size = New System.Drawing.Size(25, 17)
        Me._CMD_Drives_3.TabIndex = 17
        Me._CMD_Drives_3.TabStop = False
        Me._CMD_Drives_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_3.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_2
        '
        Me._CMD_Drives_2.AutoSize = True
        Me._CMD_Drives_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_2, CType(2, Short))
        Me._CMD_Drives_2.Location = New System.Drawing.Point(305, -1)
        Me._CMD_Drives_2.Name = "_CMD_Drives_2"
        Me._CMD_Drives_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_2.Size = New System.Drawing.Size(25, 17)
        Me._CMD_Drives_2.TabIndex = 16
        Me._CMD_Drives_2.TabStop = False
        Me._CMD_Drives_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_2.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_1
        '
        Me._CMD_Drives_1.AutoSize = True
        Me._CMD_Drives_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_1, CType(1, Short))
        Me._CMD_Drives_1.Location = New System.Drawing.Point(281, -1)
        Me._CMD_Drives_1.Name = "_CMD_Drives_1"
        Me._CMD_Drives_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_1.Size = New System.Drawing.Size(25, 17)
        Me._CMD_Drives_1.TabIndex = 15
        Me._CMD_Drives_1.TabStop = False
        Me._CMD_Drives_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_1.UseVisualStyleBackColor = False
        '
        '_CMD_Drives_0
        '
        Me._CMD_Drives_0.AutoSize = True
        Me._CMD_Drives_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._CMD_Drives_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._CMD_Drives_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._CMD_Drives_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Drives.SetIndex(Me._CMD_Drives_0, CType(0, Short))
        Me._CMD_Drives_0.Location = New System.Drawing.Point(257, -1)
        Me._CMD_Drives_0.Name = "_CMD_Drives_0"
        Me._CMD_Drives_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._CMD_Drives_0.Size = New System.Drawing.Size(25, 17)
        Me._CMD_Drives_0.TabIndex = 14
        Me._CMD_Drives_0.TabStop = False
        Me._CMD_Drives_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me._CMD_Drives_0.UseVisualStyleBackColor = False
        '
        'CMD_H
        '
        Me.CMD_H.AutoSize = True
        Me.CMD_H.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_H.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_H.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_H.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_H.Location = New System.Drawing.Point(392, 20)
        Me.CMD_H.Name = "CMD_H"
        Me.CMD_H.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_H.Size = New System.Drawing.Size(41, 17)
        Me.CMD_H.TabIndex = 7
        Me.CMD_H.TabStop = False
        Me.CMD_H.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMD_H.UseVisualStyleBackColor = False
        Me.CMD_H.Visible = False
        '
        'CMD_G
        '
        Me.CMD_G.AutoSize = True
        Me.CMD_G.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_G.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_G.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_G.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_G.Location = New System.Drawing.Point(351, 20)
        Me.CMD_G.Name = "CMD_G"
        Me.CMD_G.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_G.Size = New System.Drawing.Size(41, 17)
        Me.CMD_G.TabIndex = 6
        Me.CMD_G.TabStop = False
        Me.CMD_G.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMD_G.UseVisualStyleBackColor = False
        Me.CMD_G.Visible = False
        '
        'CMD_F
        '
        Me.CMD_F.AutoSize = True
        Me.CMD_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_F.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_F.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_F.Location = New System.Drawing.Point(316, 20)
        Me.CMD_F.Name = "CMD_F"
        Me.CMD_F.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_F.Size = New System.Drawing.Size(33, 17)
        Me.CMD_F.TabIndex = 5
        Me.CMD_F.TabStop = False
        Me.CMD_F.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMD_F.UseVisualStyleBackColor = False
        Me.CMD_F.Visible = False
        '
        'CMD_E
        '
        Me.CMD_E.AutoSize = True
        Me.CMD_E.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_E.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_E.Location = New System.Drawing.Point(273, 20)
        Me.CMD_E.Name = "CMD_E"
        Me.CMD_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_E.Size = New System.Drawing.Size(41, 17)
        Me.CMD_E.TabIndex = 4
        Me.CMD_E.TabStop = False
        Me.CMD_E.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMD_E.UseVisualStyleBackColor = False
        Me.CMD_E.Visible = False
        '
        'CMD_D
        '
        Me.CMD_D.AutoSize = True
        Me.CMD_D.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_D.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_D.Location = New System.Drawing.Point(232, 20)
        Me.CMD_D.Name = "CMD_D"
        Me.CMD_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_D.Size = New System.Drawing.Size(41, 17)
        Me.CMD_D.TabIndex = 3
        Me.CMD_D.TabStop = False
        Me.CMD_D.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMD_D.UseVisualStyleBackColor = False
        Me.CMD_D.Visible = False
        '
        'CMD_C
        '
        Me.CMD_C.AutoSize = True
        Me.CMD_C.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CMD_C.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_C.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_C.Location = New System.Drawing.Point(192, 20)
        Me.CMD_C.Name = "CMD_C"
        Me.CMD_C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_C.Size = New System.Drawing.Size(41, 17)
        Me.CMD_C.TabIndex = 2
        Me.CMD_C.TabStop = False
        Me.CMD_C.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CMD_C.UseVisualStyleBackColor = False
        Me.CMD_C.Visible = False
        '
        'SysInfo1
        '
        Me.SysInfo1.Enabled = True
        Me.SysInfo1.Location = New System.Drawing.Point(148, -1)
        Me.SysInfo1.Name = "SysInfo1"
        Me.SysInfo1.OcxState = CType(resources.GetObject("SysInfo1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SysInfo1.Size = New System.Drawing.Size(38, 38)
        Me.SysInfo1.TabIndex = 35
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(499, 39)
        Me.ControlBox = False
        Me.Controls.Add(Me.CMDVolume)
        Me.Controls.Add(Me.CMD_Calendar)
        Me.Controls.Add(Me.CMD_Moon)
        Me.Controls.Add(Me.CMD_ScrnSaveOn)
        Me.Controls.Add(Me.CMD_CPUUsage)
        Me.Controls.Add(Me.CMD_ScrnSave)
        Me.Controls.Add(Me.CMD_NetDrive)
        Me.Controls.Add(Me._CMD_Drives_13)
        Me.Controls.Add(Me._CMD_Drives_12)
        Me.Controls.Add(Me._CMD_Drives_11)
        Me.Controls.Add(Me._CMD_Drives_10)
        Me.Controls.Add(Me._CMD_Drives_9)
        Me.Controls.Add(Me._CMD_Drives_8)
        Me.Controls.Add(Me._CMD_Drives_7)
        Me.Controls.Add(Me._CMD_Drives_6)
        Me.Controls.Add(Me._CMD_Drives_5)
        Me.Controls.Add(Me._CMD_Drives_4)
        Me.Controls.Add(Me._CMD_Drives_3)
        Me.Controls.Add(Me._CMD_Drives_2)
        Me.Controls.Add(Me._CMD_Drives_1)
        Me.Controls.Add(Me._CMD_Drives_0)
        Me.Controls.Add(Me.CMDRows)
        Me.Controls.Add(Me.CMD_J)
        Me.Controls.Add(Me.CMD_I)
        Me.Controls.Add(Me.CMD_H)
        Me.Controls.Add(Me.CMD_G)
        Me.Controls.Add(Me.CMD_F)
        Me.Controls.Add(Me.CMD_E)
        Me.Controls.Add(Me.CMD_D)
        Me.Controls.Add(Me.CMD_C)
        Me.Controls.Add(Me.CMDMove)
        Me.Controls.Add(Me.CMDExit)
        Me.Controls.Add(Me.SysInfo1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(8, 8)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        CType(Me.SysInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CMD_Drives, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
