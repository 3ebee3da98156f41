' Holds shared helpers and the Win32 declarations used by the program's system-information code.
' CenterMe moves a form to the middle of the primary screen. MoonPhase places now within the lunar
' cycle from a known full moon and a fixed period, prints a report to debug output and leaves the
' next full moon date in NextFullMoon. The rest declares native functions, marshalled structures
' and constants for processes, OS version, memory, drives, ini files, the screensaver and wave-out
' volume.
Imports Microsoft.VisualBasic.Compatibility

Module Module1

'This module puts info on the
'the computer's hardware
'ie it's system info

Public Const hNull As Short = 0

'==============================
'Declares used to enumerate sound devices/Volumes

Public numwavedevices As Integer
''' <summary>
''' Indexed 0 to 255, so it has 256 entries; waveOutGetVolume packs one device's volume into an
''' Integer with the left channel in the low word and the right channel in the high word.
''' </summary>
Public waveVolume(255) As Integer
Public soundOn As Short
Public BothVolumes As Integer
Public oldwaveVolume(2, 255) As Integer

Sub CenterMe(ByRef frm As Form)
    On Error Resume Next
    ' Maximized or minimized forms are left alone, and any error in here is swallowed.
    If frm.WindowState = FormWindowState.Normal Then
        ' The left edge is half the spare width, so a 1920-pixel screen and a 400-pixel form give
        ' x = 760. The twips round trip only converts units, and the zero width and height are
        ' ignored because only X and Y are specified.
        frm.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(frm.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(frm.Height)) / 2)), 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
    End If
End Sub


''' <summary>
''' curDate is ByRef and is overwritten with Now inside, so the caller's variable ends up holding
''' the current time and the passed value is not used.
''' </summary>
Function MoonPhase(ByRef curDate As Date) As Integer
    On Error Resume Next
    ' All five names are Integer, so every division result stored in them is rounded to a whole
    ' number.
    Dim minutesElapsed, dayFull, lunarPeriod, phaseTime, phasePercent As Integer
    Dim phasePercent2 As Integer
    Dim fullMoonDate As Date
    Dim str As String
    Dim CR As String = vbCrLf
    'returns an integer +/- 100 such that it
    'starts +100 at full moon
    'decreases at donw-slope, becomes -100 at new moon
    'then slowly increases to +100 at full moon
    curDate = Now
    '           'this assumes code consistent with Now function
    '           'Now function gets the windows system time

    fullMoonDate = #1/5/1996 3:45:00 PM#  'know full moon time
    lunarPeriod = 42524  ' period of moon in minutes 
    minutesElapsed = DateDiff(DateInterval.Minute, fullMoonDate, curDate)
    Debug.Print("ptt= " & minutesElapsed)
    phaseTime = minutesElapsed  ' Store it for later.
    ' This is the fractional part of the elapsed cycles, scaled 0 to 100: 63786 minutes is 1.5
    ' periods of 42524, which gives 50, or mid-cycle.
    phasePercent = (minutesElapsed / lunarPeriod - Int(minutesElapsed / lunarPeriod)) * 100
    phasePercent2 = phasePercent ' Store it for later.
    ' Folds the cycle position into its distance from mid-cycle: 0 and 100 map to 100, 50 maps to
    ' 0, and 25 and 75 both map to 50.
    If phasePercent2 > 50 Then
        phasePercent2 = (phasePercent2 - 50) * 2
    Else
        phasePercent2 = (50 - phasePercent2) * 2
    End If
    ' Converts the minutes left in the cycle to days and rounds them: at 50 percent, 42524 - 21262
    ' = 21262 minutes is about 14.8 days, stored as 15.
    dayFull = (lunarPeriod - Int(lunarPeriod * (phasePercent / 100))) / 1440
    '  Tell the end user...
    str = CR & "fullmoondate= " & fullMoonDate & CR
    str = str & "lunarperiod= " & lunarPeriod & CR
    str = str & "phasetime= " & phaseTime & CR
    str = str & "phasepercent= " & phasePercent & CR
    str = str & "phasepercent2= " & phasePercent2 & CR
    str = str & "current date = " & curDate & CR & CR
    str = str & "Next Full in " & dayFull & " days" & CR
    str = str & "on " & DateAdd(DateInterval.Day, dayFull, curDate) & CR
    ' Adds whole days to the current time, so NextFullMoon keeps the current time of day rather
    ' than the computed minute of the full moon.
    NextFullMoon = DateAdd(DateInterval.Day, dayFull, curDate)
    ' The first half of the cycle after full moon counts as waning.
    If phasePercent < 50 Then
        str &= "moon is " & phasePercent2 & " percent full, waning"
    Else
        str &= "moon is " & phasePercent2 & " percent full, waxing"
    End If
    ' Full moon gives +100, new moon -100.
    MoonPhase = phasePercent2 * 2 - 100
    Debug.Print(str)
End Function


'these codes are used in the SystemInfo Branch

Public Structure PROCESSENTRY32
    ''' <summary>
    ''' Must be set to the structure size before Process32First is called, or that call fails.
    ''' </summary>
    Dim dwSize As Integer
    Dim cntUsage As Integer
    Dim th32ProcessID As Integer
    Dim th32DefaultHeapID As Integer
    Dim th32ModuleID As Integer
    Dim cntThreads As Integer
    Dim th32ParentProcessID As Integer
    Dim pcPriClassBase As Integer
    Dim dwFlags As Integer
    ''' <summary>
    ''' Marshalled inline as a fixed block of 260 chars to match the native path buffer; the name
    ''' ends at its first null character.
    ''' </summary>
    <VBFixedString(260), _
        System.Runtime.InteropServices.MarshalAsAttribute( _
        System.Runtime.InteropServices.UnmanagedType.ByValArray, _
        SizeConst:=260)> Public szExeFile() As Char
End Structure


''' <summary>
''' Drops the last character, so a path followed by a trailing null becomes the bare path. An empty
''' string gives a length of -1, which Left rejects with an exception.
''' </summary>
Function StrZToStr(ByRef S As String) As String
    StrZToStr = Left(S, Len(S) - 1)
End Function

Public Declare Function GetFreeResources Lib "RSRC32" Alias "_MyGetFreeSystemResources32@4" _
    (ByVal lWhat As Integer) As Integer

Public Declare Function GetDiskFreeSpaceEx Lib "kernel32" Alias "GetDiskFreeSpaceExA" (ByVal lpRootPathName As String, ByRef lpFreeBytesAvailableToCaller As Long, ByRef lpTotalNumberOfBytes As Long, ByRef lpTotalNumberOfFreeBytes As Long) As Integer

''' <summary>
''' Pass TH32CS_SNAPPROCESS to get a process snapshot handle, then walk it with Process32First and
''' repeated Process32Next calls until one returns zero.
''' </summary>
Public Declare Function CreateToolhelp32Snapshot Lib "kernel32" (ByVal dwFlags As Integer, ByVal th32ProcessID As Integer) As Integer

Public Declare Function Process32First Lib "kernel32" (ByVal hSnapshot As Integer, ByRef lppe As PROCESSENTRY32) As Integer

Public Declare Function Process32Next Lib "kernel32" (ByVal hSnapshot As Integer, ByRef lppe As PROCESSENTRY32) As Integer

' Enumerates all the currently running processes:
Public Declare Function EnumProcesses Lib "psapi.dll" (ByRef lpidProcess As Integer, ByVal cb As Integer, ByRef cbNeeded As Integer) As Integer

Public Declare Function EnumProcessModules Lib "psapi.dll" (ByVal hProcess As Integer, ByRef lphModule As Integer, ByVal cb As Integer, ByRef cbNeeded As Integer) As Integer

Public Declare Function GetModuleFileNameExA Lib "psapi.dll" (ByVal hProcess As Integer, ByVal hModule As Integer, ByVal ModuleName As String, ByVal nSize As Integer) As Integer

Public Structure OSVERSIONINFO
    Dim dwOSVersionInfoSize As Integer
    Dim dwMajorVersion As Integer
    Dim dwMinorVersion As Integer
    Dim dwBuildNumber As Integer
    Dim dwPlatformId As Integer
    <VBFixedString(128), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=128)> Public szCSDVersion() As Char
End Structure

Public Const VER_PLATFORM_WIN32s As Short = 0
Public Const VER_PLATFORM_WIN32_NT As Short = 2

Public Declare Function GetVersionEx Lib "kernel32" Alias "GetVersionExA" (ByRef lpVersionInformation As OSVERSIONINFO) As Integer

Public Declare Sub GlobalMemoryStatus Lib "kernel32" (ByRef lpBuffer As MEMORYSTATUS)

Public Declare Function GetModuleFileName Lib "kernel32" Alias "GetModuleFileNameA" (ByVal hModule As Integer, ByVal lpFileName As String, ByVal nSize As Integer) As Integer

'Drives
Public Const DRIVE_FIXED As Short = 3
Public Const DRIVE_REMOTE As Short = 4

''' <summary>
''' Fills lpBuffer with root strings, each followed by a null, plus a final extra null. The buffer
''' must already be nBufferLength long, and the return value is the length used, not counting the
''' final null.
''' </summary>
Public Declare Function GetLogicalDriveStrings Lib "kernel32" Alias "GetLogicalDriveStringsA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer

Public Declare Function GetDriveType Lib "kernel32" Alias "GetDriveTypeA" (ByVal nDrive As String) As Integer

Public Declare Function GetDiskFreeSpace Lib "kernel32" Alias "GetDiskFreeSpaceA" (ByVal lpRootPathName As String, ByRef lpSectorsPerCluster As Integer, ByRef lpBytesPerSector As Integer, ByRef lpNumberOfFreeClusters As Integer, ByRef lpTotalNumberOfClusters As Integer) As Integer

'Ini file
Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

'Screensaver
Public Const SPI_SETSCREENSAVEACTIVE As Short = 17
Public Const WM_SYSCOMMAND As Short = &H112S
''' <summary>
''' Declared Integer because &amp;HF140 is 61760, which is above the Short limit of 32767.
''' </summary>
Public Const SC_SCREENSAVE As Integer = &HF140

Public Declare Function SystemParametersInfo Lib "user32" Alias "SystemParametersInfoA" (ByVal uAction As Integer, ByVal uParam As Integer, ByVal lpvParam As Integer, ByVal fuWinIni As Integer) As Integer

Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

'Sound devices
Public Declare Function waveOutGetNumDevs Lib "winmm" () As Integer

Public Declare Function waveOutGetVolume Lib "winmm" (ByVal uDeviceID As Integer, ByRef lpdwVolume As Integer) As Integer

Public Declare Function waveOutSetVolume Lib "winmm" (ByVal uDeviceID As Integer, ByVal dwVolume As Integer) As Integer


''' <summary>
''' Mirrors the four outputs of GetDiskFreeSpace. Free bytes are sectors per cluster times bytes per
''' sector times free clusters, e.g. 8 x 512 x 1000 = 4,096,000.
''' </summary>
Public Structure DiskInformation
    Dim lpSectorsPerCluster As Integer
    Dim lpBytesPerSector As Integer
    Dim lpNumberOfFreeClusters As Integer
    Dim lpTotalNumberOfClusters As Integer
End Structure

Public Structure MEMORYSTATUS
    ' Data structure passed to GlobalMemoryStatus()
    Dim dwLength As UInt32       ' sizeof(MEMORYSTATUS) 
    Dim dwMemoryLoad As UInt32   ' percent of memory in use 
    Dim dwTotalPhys As UInt32    ' total physical memory      
    Dim dwAvailPhys As UInt32    ' available physical memory  
    Dim dwTotalPageFile As UInt32 ' total paging file         
    Dim dwAvailPageFile As UInt32 ' free bytes in paging file 
    Dim dwTotalVirtual As UInt32  ' user bytes of address space
    Dim dwAvailVirtual As UInt32  ' free user bytes           
End Structure

Public Const GFSR_SYSTEMRESOURCES As Short = 0
Public Const GFSR_GDIRESOURCES As Short = 1
Public Const GFSR_USERRESOURCES As Short = 2

Public Declare Function GetSystemMemoryDivision Lib "CoreDll.Dll" (ByRef lpdwStorePages As UInt32, ByRef ldpwRamPages As UInt32, ByRef ldpwPageSize As UInt32) As Integer

''' <summary>
''' Combined, 1024 Or 16 = 1040, the access EnumProcessModules and GetModuleFileNameExA need on a
''' process handle.
''' </summary>
Public Const PROCESS_QUERY_INFORMATION As Short = 1024
Public Const PROCESS_VM_READ As Short = 16

Public Const STANDARD_RIGHTS_REQUIRED As Integer = &HF0000
Public Const SYNCHRONIZE As Integer = &H100000
Public Const PROCESS_ALL_ACCESS As Integer = (STANDARD_RIGHTS_REQUIRED Or SYNCHRONIZE Or &HFFF)
Public Const TH32CS_SNAPPROCESS As Integer = &H2

''' <summary>
''' In the shown code only MoonPhase assigns this, so it holds the default Date until MoonPhase has
''' run.
''' </summary>
Public NextFullMoon As Date ' this is the next full moon date felt as Date variable

End Module
