' Runs a status bar form whose buttons show free space on fixed drives (and network drives when
' enabled), memory figures, uptime, CPU use and a moon text, all refreshed every five seconds by
' Timer1. Form1_Load reads the saved position and the network-drive setting from an ini file
' beside the executable, records the starting wave-out volumes, builds the drive table with
' getDrives and then starts the timer. Timer1_Tick rewrites the button texts, lays the visible
' buttons out in one or two rows and resizes the form to fit them. Several click handlers flip a
' setting and then call getDrives or Timer1_Tick directly, so the bar changes at once instead of
' on the next tick; closing the form restores the recorded volumes.
Imports System.Diagnostics
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Created in Form1_Load, read on every tick for the usage percentage, and released in
    ''' Form1_FormClosed.
    ''' </summary>
    Dim CPU As clsCPUUsage
    ''' <summary>
    ''' True puts the memory, uptime and CPU buttons on a second row; the CMDRows caption names the
    ''' mode a click switches to, so it reads "1r" while two rows are shown.
    ''' </summary>
    Dim TwoRow As Boolean
    ''' <summary>
    ''' Shared by Form1_Load and Drive_Free; each sets dwOSVersionInfoSize before calling
    ''' GetVersionEx, because the API reads the size first.
    ''' </summary>
    Dim verinfo As OSVERSIONINFO
    ''' <summary>
    ''' These three are set to "0" in Form1_Load and keep that value when GetVersionEx fails.
    ''' </summary>
    Dim ver_major As String
    Dim build As String
    Dim ver_minor As String
    Dim ret As Integer
    ''' <summary>
    ''' Filled by GetLogicalDriveStrings inside a 1024-space buffer; getDrives scans it for ":\" to
    ''' find each root.
    ''' </summary>
    Dim drives As String

    ''' <summary>
    ''' Rows 1 to n hold a drive root in column 1 and its free-space text in column 2; element (0,
    ''' 0) holds the count n as a string, which Timer1_Tick reads back with CInt.
    ''' </summary>
    Dim driveA(26, 2) As String
    Dim SoftVersion As String
    ''' <summary>
    ''' dirFreeBar always ends in a backslash, so iniFileName is the folder followed directly by the
    ''' ini file name.
    ''' </summary>
    Dim dirFreeBar, iniFileName As String

    ''' <summary>
    ''' True hides remote drives. It is saved as CInt of the Boolean, so the ini holds -1 for True
    ''' and 0 for False.
    ''' </summary>
    Dim NoNetDrive As Boolean
    Dim setScrnSave As Boolean
    Dim ShowCal As Boolean

    ''' <summary>
    ''' Timer1_Tick has no Handles clause, so it is attached here; other handlers also call it
    ''' directly to force a refresh.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Timer1.Tick, AddressOf Timer1_Tick
    End Sub
    ''' <summary>
    ''' Returns the drive root followed by the free megabytes with one decimal. On NT or Win32s the
    ''' value is clusters times cluster size, e.g. 8 sectors × 512 bytes × 256000 free clusters =
    ''' 1048576000 bytes, giving "C:\1000.0M". Any other platform id uses GetDiskFreeSpaceEx
    ''' instead.
    ''' </summary>
    Function Drive_Free(ByRef drive As String) As String
        On Error Resume Next

        Dim sPath As String

        verinfo.dwOSVersionInfoSize = Len(verinfo)

        GetVersionEx(verinfo)

        If verinfo.dwPlatformId = VER_PLATFORM_WIN32_NT Or verinfo.dwPlatformId = VER_PLATFORM_WIN32s Then


            Dim SectorsPerCluster As Integer
            Dim Bytespersector As Integer
            Dim NumberOfFreeClusters As Integer
            Dim TotalNumberOfClusters As Long
            Dim result As Integer
            Dim cluster As Long
            Dim Bytes As Long
            Dim freebytes As Double
            Drive_Free = ""
            sPath = drive
            ' The result is not checked; if the call writes nothing the counts stay zero and the
            ' text reads "0.0M".
            result = GetDiskFreeSpace(sPath, SectorsPerCluster, Bytespersector, NumberOfFreeClusters, TotalNumberOfClusters)

            cluster = SectorsPerCluster * Bytespersector
            Bytes = cluster * NumberOfFreeClusters

            ' Divides twice by 1024 to go from bytes to megabytes.
            freebytes = Bytes / 1024 / 1024

            Drive_Free = Drive_Free & sPath & VB6.Format(freebytes, "0.0") & "M"

        Else

            Drive_Free = ""
            sPath = drive

            Dim freebytesavailable As Long
            Dim totalnumberofbytes As Long
            Dim totalnumberoffreebytes As Long


            Dim ResultDiskFree As Integer

            ResultDiskFree = GetDiskFreeSpaceEx(sPath, freebytesavailable, totalnumberofbytes, totalnumberoffreebytes)


            ' This branch shows the total free bytes on the volume, not the bytes available to the
            ' current user.
            Drive_Free = Drive_Free & sPath & VB6.Format(totalnumberoffreebytes / 1024 / 1024, "0.0") & "M"
        End If

    End Function
    ''' <summary>
    ''' Rebuilds driveA and the drive button visibility. Each ":\" found in the buffer yields a root
    ''' made of the preceding letter plus ":\"; for the buffer "C:\" NUL "D:\" NUL, matches at
    ''' positions 2 and 6 give "C:\" and "D:\". Fixed drives are always kept, and remote ones only
    ''' while NoNetDrive is False.
    ''' </summary>
    Sub getDrives()
        On Error Resume Next
        drives = Space(1024)

        Dim rtn As Integer
        Dim n1 As Integer, i As Integer
        Dim drive As String
        Dim idrive As Integer
        Dim drivetype As Integer
        rtn = GetLogicalDriveStrings(1024, drives)
        ' Clears rows 1 to 26 so that entries from an earlier call with more drives do not linger.
        For n1 = 1 To 2
            For i = 1 To 26
                driveA(i, n1) = ""
            Next
        Next

        idrive = 1
        For n1 = 1 To Len(drives)
            If Mid(drives, n1, 2) = ":\" Then
                drive = Mid(drives, n1 - 1, 3)
                If drive <> "a:\" And drive <> "b:\" Then

                    drivetype = GetDriveType(drive)

                    If drivetype = DRIVE_FIXED Or (Not NoNetDrive And drivetype = DRIVE_REMOTE) Then
                        driveA(idrive, 1) = drive
                        ' The extra parentheses pass a copy, so Drive_Free's ByRef parameter
                        ' cannot change the local drive string.
                        driveA(idrive, 2) = Drive_Free((drive))
                        idrive = idrive + 1
                    End If
                End If
            End If
        Next
        ' Makes every drive button visible, then hides those from index count onward; with 3
        ' drives and 5 buttons, buttons 3 and 4 are hidden.
        driveA(0, 0) = idrive - 1
        For n1 = 0 To CMD_Drives.Count() - 1
            CMD_Drives(n1).Visible = True
        Next
        If (idrive - 1) < CMD_Drives.Count() Then
            For n1 = idrive - 1 To CMD_Drives.Count() - 1
                CMD_Drives(n1).Visible = False
            Next n1
        End If
    End Sub
    ''' <summary>
    ''' MouseButtons.Left is &amp;H100000 and Right is &amp;H200000, so the integer division yields
    ''' 1 or 2. The converted values are not used here; the handler only hands focus back to
    ''' CMDMove, as do the other single-letter MouseDown handlers below.
    ''' </summary>
    Private Sub CMD_C_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_C.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        CMDMove.Focus()

    End Sub
    ''' <summary>
    ''' Sets ShowCal so that CMDExit_Click knows the calendar form must be closed as well.
    ''' </summary>
    Private Sub CMD_Calendar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Calendar.Click

        CMDMove.Focus()
        FSBCalendar.Show()
        ShowCal = True
    End Sub
    Private Sub CMD_D_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_D.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        CMDMove.Focus()

    End Sub
    ''' <summary>
    ''' Only returns focus to CMDMove; the index is computed but drives nothing.
    ''' </summary>
    Private Sub CMD_Drives_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Drives.Click
        Dim Index As Short = CMD_Drives.GetIndex(eventSender)
        CMDMove.Focus()

    End Sub
    Private Sub CMD_E_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_E.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        CMDMove.Focus()

    End Sub
    Private Sub CMD_F_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_F.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        CMDMove.Focus()

    End Sub
    Private Sub CMD_G_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_G.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        CMDMove.Focus()

    End Sub
    Private Sub CMD_H_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_H.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        CMDMove.Focus()

    End Sub
    Private Sub CMD_I_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_I.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        CMDMove.Focus()

    End Sub
    Private Sub CMD_J_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_J.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        CMDMove.Focus()

    End Sub
    Private Sub CMD_Moon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_Moon.Click
        CMDMove.Focus()

    End Sub
    ''' <summary>
    ''' Saves the new setting, rebuilds the drive list and forces a tick, so buttons for remote
    ''' drives appear or disappear and the bar resizes immediately.
    ''' </summary>
    Private Sub CMD_NetDrive_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NetDrive.Click
        NoNetDrive = Not (NoNetDrive)
        WritePrivateProfileString("Drives", "NoNetDrives", CStr(CInt(NoNetDrive)), iniFileName)
        getDrives()
        Timer1_Tick(Timer1, New System.EventArgs())
        CMDMove.Focus()
    End Sub
    ''' <summary>
    ''' Passes its arguments straight to SystemParametersInfo, logs them to the debug output and
    ''' returns the API result, which is nonzero on success.
    ''' </summary>
    Function Set_SysParams(ByRef SysParam As Integer, ByRef uParam As Integer, ByRef pvParam As Integer, ByRef uWinIni As Integer) As Integer
        '   sets any sysout params, see windows api for descriptions
        Dim result As Integer
        result = SystemParametersInfo(SysParam, uParam, pvParam, uWinIni)
        Debug.Print("set_sysparams=" & result & "  sysparam= " & SysParam & " uparam= " & uParam & "  pvparam= " & pvParam)
        Set_SysParams = result
    End Function
    ''' <summary>
    ''' A left release flips the screen saver flag. The OLE colours are BGR, so &amp;HFF00 paints
    ''' the button green while active and &amp;HFF paints it red while inactive.
    ''' </summary>
    Private Sub CMD_ScrnSave_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMD_ScrnSave.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        If Button = 1 Then
            Dim LPrev As Short
            Dim locked As Boolean
            Dim result As Integer
            Dim currsetting As String
            LPrev = 0
            locked = False
            result = 0
            currsetting = Space(80)

            setScrnSave = Not setScrnSave
            If setScrnSave Then
                CMD_ScrnSave.BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                CMD_ScrnSave.BackColor = ColorTranslator.FromOle(&HFF)
            End If

            ' The Boolean goes to an Integer parameter, so True is sent as -1 and False as 0.
            result = Set_SysParams(SPI_SETSCREENSAVEACTIVE, setScrnSave, 0, 0)
            CMDMove.Focus()

        End If

        If Button = 2 Then

        End If
    End Sub
    ''' <summary>
    ''' Turns the screen saver on, then sends SC_SCREENSAVE through WM_SYSCOMMAND to this window so
    ''' that it starts right away.
    ''' </summary>
    Private Sub CMD_ScrnSaveOn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ScrnSaveOn.Click

        Dim result As Integer
        setScrnSave = True
        result = Set_SysParams(SPI_SETSCREENSAVEACTIVE, setScrnSave, 0, 0)

        result = SendMessage(Me.Handle.ToInt32, WM_SYSCOMMAND, SC_SCREENSAVE, 0)

    End Sub
    ''' <summary>
    ''' The timer is stopped before closing so that no tick runs during teardown; the calendar is
    ''' closed only if it was opened.
    ''' </summary>
    Private Sub CMDExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDExit.Click
        Timer1.Enabled = False
        If ShowCal Then FSBCalendar.Close()

        Me.Close()

    End Sub
    ''' <summary>
    ''' A right click shows the version string together with the about text.
    ''' </summary>
    Private Sub CMDExit_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMDExit.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Dim temp As String

        If Button = 2 Then
            temp = SoftVersion & vbCr
            temp = temp & "FreeSpaceBar is Copyright © 2001-2014 by Belmeza Computing" & vbCr
            temp = temp & " Visit http://www.bearlycomputing.example for questions or updates." & vbCr
            temp = temp & "Suggestions and praise are also welcome ;-)" & vbCr
            temp = temp & "This is and remains a personal simple project though," & vbCr
            temp = temp & "so don't expect much..." & vbCr
            temp = temp & "Consider this shareware, freeware, or anything else that satisfies you ;-)" & vbCr
            MsgBox(temp)
        End If
    End Sub
    ''' <summary>
    ''' While the left button is held, the form moves by the pointer's offset inside CMDMove.
    ''' Because the button moves with the form, each event's offset is measured from the new
    ''' position; at 15 twips per pixel, an offset of 15 twips moves the form 1 pixel. oldx and oldy
    ''' are only logged.
    ''' </summary>
    Private Sub CMDMove_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMDMove.MouseMove
        Static oldx As Integer
        Static oldy As Integer
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Dim temp As String

        If Button = 1 Then
            Me.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Left) + X)
            Me.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Top) + Y)
            oldx = X
            oldy = Y

        End If
        Debug.Print("x= " & X & "  y= " & Y & "  oldx= " & oldx & "  oldy= " & oldy)
        If Button = 2 Then
            temp = SoftVersion & vbCr
            temp = temp & "FreeSpaceBar is Copyright © 2001-2014 by Belmeza Computing" & vbCr
            temp = temp & " Visit http://www.bearlycomputing.example for questions or updates." & vbCr
            temp = temp & "Suggestions and praise are also welcome ;-)" & vbCr
            temp = temp & "This is and remains a personal simple project though," & vbCr
            temp = temp & "so don't expect much..." & vbCr
            temp = temp & "Consider this shareware, freeware, or anything else that satisfies you ;-)" & vbCr
            MsgBox(temp)

        End If
    End Sub
    ''' <summary>
    ''' Any button release saves Top and Left in twips under [Position]; Form1_Load converts them
    ''' back to pixels.
    ''' </summary>
    Private Sub CMDMove_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMDMove.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim result As Integer

        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Dim key, sec As String

        sec = "Position"
        key = "Top"

        result = WritePrivateProfileString(sec, key, VB6.PixelsToTwipsY(Me.Top), iniFileName)
        key = "Left"
        result = WritePrivateProfileString(sec, key, VB6.PixelsToTwipsX(Me.Left), iniFileName)


    End Sub
    ''' <summary>
    ''' Forces a tick so that the layout changes now rather than after up to five seconds.
    ''' </summary>
    Private Sub CMDRows_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDRows.Click
        TwoRow = Not (TwoRow)

        Timer1_Tick(Timer1, New System.EventArgs())
        If TwoRow Then
            CMDRows.Text = "1r"
        Else
            CMDRows.Text = "2r"
        End If
        CMDMove.Focus()

    End Sub
    Private Sub CMDRows_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMDRows.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Dim temp As String
        ' Display version info, about box
        If Button = 2 Then
            temp = SoftVersion & vbCr
            temp = temp & "FreeSpaceBar is Copyright © 2001-2014 by Belmeza Computing" & vbCr
            temp = temp & " Visit http://www.bearlycomputing.example for questions or updates." & vbCr
            temp = temp & "Suggestions and praise are also welcome ;-)" & vbCr
            temp = temp & "This is and remains a personal simple project though," & vbCr
            temp = temp & "so don't expect much..." & vbCr
            temp = temp & "Consider this shareware, freeware, or anything else that satisfies you ;-)" & vbCr
            MsgBox(temp)
        End If
    End Sub
    ''' <summary>
    ''' Cycles the wave volume. State 1 or 2 sets each device to waveVolume, which Form1_Load
    ''' zeroes, then moves to state 3 with a light red "v". State 3 restores the volumes recorded at
    ''' load and returns to state 1 with a light green "V". State 4 becomes 2 without touching any
    ''' volume, and other states do nothing.
    ''' </summary>
    Private Sub CMDVolume_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles CMDVolume.MouseUp

        Dim Button As Short = eventArgs.Button \ &H100000
        Dim i As Integer
        Dim volRet As Integer
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        On Error Resume Next

        Select Case soundOn
            Case 4
                soundOn = 2
            Case 1, 2
                For i = 0 To numwavedevices
                    volRet = waveOutSetVolume(i, waveVolume(i))
                Next i
                soundOn = 3
                CMDVolume.BackColor = ColorTranslator.FromOle(&H8080FF)
                CMDVolume.Text = "v"
            Case 3
                For i = 0 To numwavedevices
                    volRet = waveOutSetVolume(i, oldwaveVolume(1, i))
                Next i
                soundOn = 1
                CMDVolume.BackColor = ColorTranslator.FromOle(&H80FF80)
                CMDVolume.Text = "V"
            Case Else
        End Select


    End Sub
    ''' <summary>
    ''' The order matters: the ini path must exist before settings are read, and getDrives must fill
    ''' driveA before the timer is enabled.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CPU = New clsCPUUsage()

        Dim curver As String
        Dim result, IP As Integer


        On Error Resume Next
        ShowCal = False


        TwoRow = True
        CMDRows.Text = "1r"


        NoNetDrive = True
        setScrnSave = True
        soundOn = -1

        On Error Resume Next
        ' Minor is padded to two digits and build to three: version 2.5.7 reads "FreeSpaceBar
        ' ver 2.05.007".
        SoftVersion = "FreeSpaceBar ver " & Trim(Str(My.Application.Info.Version.Major)) & "." & VB6.Format(My.Application.Info.Version.Minor, "##00") & "." & VB6.Format(My.Application.Info.Version.Build, "000")
        ' GetModuleFileName fills a 60-character null buffer; StripNull cuts it at the first null
        ' so that the suffix test sees only the path.
        Dim TestString As String
        Dim Ln, Retval As Integer
        Ln = 60

        TestString = New String(Chr(0), Ln)
        Retval = GetModuleFileName(VB6.GetHInstance.ToInt32, TestString, Ln)
        TestString = StripNull(TestString)

        ' Under VB6.EXE the application folder is used. Otherwise a path containing "\VB" is
        ' replaced by a fixed Program Files folder, and any other path uses the application
        ' folder.
        If UCase(Strings.Right(TestString, 7)) = "VB6.EXE" Then
            If InStr(My.Application.Info.DirectoryPath, "\FreeSpaceBar") Then
                dirFreeBar = My.Application.Info.DirectoryPath
            Else
                dirFreeBar = My.Application.Info.DirectoryPath
            End If
        Else
            If InStr(My.Application.Info.DirectoryPath, "\VB") Then
                dirFreeBar = "c:\Program Files\FreeSpaceBar"
            Else
                dirFreeBar = My.Application.Info.DirectoryPath
            End If
        End If
        If Strings.Right(dirFreeBar, 1) <> "\" Then
            dirFreeBar = dirFreeBar & "\"
        End If

        iniFileName = dirFreeBar & "FreeSpaceBar.ini"

        Dim strsectionbuf As String
        Dim key, sec As String

        Ln = 80

        strsectionbuf = New String(Chr(0), Ln)
        sec = "Position"
        key = "Top"

        ' The call returns the number of characters copied and 0 when the key is missing (the
        ' default is ""), so the designer position stays in place. Val reads the leading number
        ' and ignores the trailing nulls.
        result = GetPrivateProfileString(sec, key, "", strsectionbuf, Ln, iniFileName)

        If result > 0 Then
            'something has been found
            Me.Top = VB6.TwipsToPixelsY(Val(strsectionbuf))
        End If


        strsectionbuf = New String(Chr(0), Ln)
        sec = "Position"
        key = "Left"

        result = GetPrivateProfileString(sec, key, "", strsectionbuf, Ln, iniFileName)

        If result > 0 Then
            'something has been found
            Me.Left = VB6.TwipsToPixelsX(Val(strsectionbuf))
        End If

        strsectionbuf = New String(Chr(0), Ln)
        sec = "Drives"
        key = "NoNetDrives"

        result = GetPrivateProfileString(sec, key, "", strsectionbuf, Ln, iniFileName)

        ' A stored 0 shows network drives; any other stored number, or a missing key, hides them.
        If result > 0 Then
            'something has been found
            NoNetDrive = Not (StripNull(strsectionbuf) = 0)
        Else
            NoNetDrive = True
        End If

        curver = "  "

        verinfo.dwOSVersionInfoSize = Len(verinfo)
        ret = GetVersionEx(verinfo)
        ver_major = 0
        ver_minor = 0
        build = 0
        If ret <> 0 Then
            ver_major = verinfo.dwMajorVersion
            ver_minor = verinfo.dwMinorVersion
            build = verinfo.dwBuildNumber


        End If

        ' The drive table must exist before the first tick reads driveA(0, 0).
        getDrives()


        ' Both rows of oldwaveVolume get each device's current stereo volume; row 1 is what the
        ' volume button and form closing restore. waveVolume is zeroed as the muted target, and
        ' soundOn = 1 enables the volume cycle.
        numwavedevices = waveOutGetNumDevs()

        For IP = 0 To numwavedevices
            'Gets stereo volume
            result = waveOutGetVolume(IP, BothVolumes)
            oldwaveVolume(2, IP) = BothVolumes
            oldwaveVolume(1, IP) = BothVolumes
            waveVolume(IP) = 0
        Next IP
        soundOn = 1

        ' The first refresh comes five seconds after load, since the timer does not tick
        ' immediately.
        Timer1.Enabled = True
        Timer1.Interval = 5000

    End Sub
    ''' <summary>
    ''' Refreshes every status text, then lays out the visible buttons and resizes the form to fit
    ''' them exactly.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim n1 As Integer
        Dim memory As MEMORYSTATUS
        Dim ticks As Long
        Dim x, rowTop, rowBottom, barWidth As Integer
        Dim ctl As Button
        Dim order As New List(Of Button)(New Button() {CMDExit, CMDMove, CMD_NetDrive, CMD_ScrnSave, CMD_ScrnSaveOn, CMD_Moon, CMD_Calendar, CMDRows, CMDVolume})

        ' Drive n is shown on button n - 1, which getDrives made visible; drives past the last
        ' button are not shown.
        For n1 = 1 To Min(CInt(driveA(0, 0)), CMD_Drives.Count())
            driveA(n1, 2) = Drive_Free((driveA(n1, 1)))
            CMD_Drives(n1 - 1).Text = driveA(n1, 2)
        Next

        CMD_CPUUsage.Text = CPU.Usage & "%"

        ' GlobalMemoryStatus needs dwLength set first; the values are shown in MB.
        memory.dwLength = SizeOf(memory)
        GlobalMemoryStatus(memory)
        ' Integer division by 1048576 gives whole megabytes; 8589934592 bytes of physical memory
        ' show as 8192. The order is total/available physical, then total/available page file.
        CMD_I.Text = memory.dwTotalPhys \ 1048576 & "/" & memory.dwAvailPhys \ 1048576 & "/" & memory.dwTotalPageFile \ 1048576 & "/" & memory.dwAvailPageFile \ 1048576 & "M"

        ' The tick count is an unsigned number of milliseconds since the system started.
        ticks = Environment.TickCount And &HFFFFFFFFL
        ' The mask turns a negative Integer count into its unsigned value. For example, 90061000
        ' ms is 1 day, then 25 hours mod 24 = 1 and 1501 minutes mod 60 = 1, so the text reads "1d
        ' 01:01".
        CMD_J.Text = ticks \ 86400000 & "d " & VB6.Format(ticks \ 3600000 Mod 24, "00") & ":" & VB6.Format(ticks \ 60000 Mod 60, "00")

        CMD_Moon.Text = "m:" & MoonPhase(Now)

        ' The visible buttons stand side by side in the designer's order. In two-row mode the
        ' memory, uptime and CPU buttons start the second row; in one-row mode they follow the drives.
        For n1 = 0 To CMD_Drives.Count() - 1
            order.Add(CMD_Drives(n1))
        Next
        order.AddRange(New Button() {CMD_I, CMD_J, CMD_CPUUsage})
        ' Rows start at y = -1. In one-row mode every button keeps this top; in two-row mode,
        ' reaching CMD_I resets x to 0 and starts the second row at the first row's bottom. x,
        ' rowBottom and barWidth are locals, so each tick starts them at 0.
        rowTop = -1
        For Each ctl In order
            If ctl Is CMD_I And TwoRow Then
                x = 0
                rowTop = rowBottom
            End If
            If ctl.Visible Then
                ctl.Location = New Point(x, rowTop)
                x = x + ctl.Width
                barWidth = Max(barWidth, x)
                rowBottom = Max(rowBottom, rowTop + ctl.Height)
            End If
        Next
        ' Sized through Size with the frame added, as Mono sizes a frame without a caption otherwise.
        Me.Size = New Size(barWidth + Me.Width - Me.ClientSize.Width, rowBottom + Me.Height - Me.ClientSize.Height)
    End Sub
    ''' <summary>
    ''' Cuts temp at its first null character in place, so the caller's ByRef string is also
    ''' shortened; for "Hi" + NUL + "xx" the text becomes "Hi".
    ''' </summary>
    Function StripNull(ByRef temp As String) As Integer
        Dim nullPos As Short
        On Error Resume Next
        nullPos = InStr(temp, Chr(0))
        If nullPos > 0 Then
            temp = Strings.Left(temp, nullPos - 1)
        End If

        StripNull = temp
    End Function
    ''' <summary>
    ''' Stops the timer before closing, as CMDExit_Click does, so that no tick runs while the form
    ''' is torn down.
    ''' </summary>
    Private Sub MNUExit_Click()
        Timer1.Enabled = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Restores each device's volume recorded at load, so that a mute set by the volume button does
    ''' not outlast the program, and releases the CPU object.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim IP, result As Integer

        For IP = 0 To numwavedevices
            result = waveOutSetVolume(IP, oldwaveVolume(1, IP))
        Next
        CPU = Nothing
    End Sub
    Private Sub _CMD_Drives_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _CMD_Drives_0.Click

    End Sub
    Private Sub CMDVolume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDVolume.Click

    End Sub
    Private Sub CMD_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_I.Click

    End Sub
    Private Sub CMDMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDMove.Click

    End Sub
    Private Sub CMD_J_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_J.Click

    End Sub
    Private Sub CMD_H_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_H.Click

    End Sub
End Class
