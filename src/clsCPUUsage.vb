''' <summary>
''' Reports processor usage as a percentage using one of two mechanisms, chosen once at
''' construction. On NT-family systems it uses a PDH query with a single counter for the first
''' processor; otherwise it reads the registry's dynamic performance statistics. The constructor
''' opens the needed handles and takes one throwaway reading, and each later Usage read samples
''' again. Teardown releases the same handles in reverse order.
''' </summary>
Friend Class clsCPUUsage

    Private mblnIsNT As Boolean
    ''' <summary>
    ''' Handle to PerfStats\StatData, used only on the registry path; it stays open so each Usage
    ''' read can query it.
    ''' </summary>
    Private mhStatKey As Integer

    'For NT
    Private mhQuery As Integer
    ''' <summary>
    ''' PDH query and counter handles, used only on the NT path; both are created in the
    ''' constructor.
    ''' </summary>
    Private mhCounter As Integer

    ''' <summary>
    ''' Value type and data size passed to RegQueryValueEx, so the usage is read as a 4-byte number.
    ''' </summary>
    Private Const lType As Short = 4
    Private Const lSize As Short = 4
    Private Const HKEY_DYN_DATA As Integer = &H80000006

    Private Declare Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As Long, ByRef lpcbData As Integer) As Integer
    Private Declare Function RegOpenKey Lib "advapi32.dll" Alias "RegOpenKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer
    Private Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer

    Private Declare Function PdhVbOpenQuery Lib "PDH.DLL" (ByRef QueryHandle As Integer) As Integer 'long
    Private Declare Function PdhCloseQuery Lib "PDH.DLL" (ByVal hQuery As Integer) As Integer 'long
    Private Declare Function PdhVbAddCounter Lib "PDH.DLL" (ByVal QueryHandle As Integer, ByVal CounterPath As String, ByRef CounterHandle As Integer) As Integer 'long
    Private Declare Function PdhRemoveCounter Lib "PDH.DLL" (ByVal CounterHandle As Integer) As Integer
    Private Declare Function PdhCollectQueryData Lib "PDH.DLL" (ByVal QueryHandle As Integer) As Integer 'long
    Private Declare Function PdhVbGetDoubleCounterValue Lib "PDH.DLL" (ByVal CounterHandle As Integer, ByRef CounterStatus As Integer) As Double

    Public ReadOnly Property Usage() As Integer

        Get
            Dim lValue As Integer = 0

            If mblnIsNT Then

                ' A rate counter needs two samples, so each read collects a new one and the value
                ' covers the time since the previous read.
                Call PdhCollectQueryData(mhQuery)
                ' lValue receives the counter status here, not the usage; the Double result is
                ' rounded to Integer on assignment.
                Usage = PdhVbGetDoubleCounterValue(mhCounter, lValue)

            Else

                Call RegQueryValueEx(mhStatKey, "KERNEL\CPUUsage", 0, lType, lValue, lSize)
                Usage = lValue

            End If

        End Get

    End Property

    Private Function mIsNT() As Boolean

        Dim osinfo As OSVERSIONINFO

        osinfo.dwOSVersionInfoSize = Len(osinfo)
        GetVersionEx(osinfo)

        ' Win32s, platform id 0, also takes the PDH path. It is also what remains if GetVersionEx
        ' fails without filling the structure.
        mIsNT = (osinfo.dwPlatformId = VER_PLATFORM_WIN32_NT Or osinfo.dwPlatformId = VER_PLATFORM_WIN32s)

    End Function

    Private Sub Class_Initialize_Renamed()

        Dim sKey As Integer
        Dim sTest As Integer

        mblnIsNT = mIsNT()

        If mblnIsNT Then

            Call PdhVbOpenQuery(mhQuery)
            PdhVbAddCounter(mhQuery, "\Processor(0)\% Processor Time", mhCounter)

        Else
            ' Reading the StartStat value begins the CPUUsage statistic before StatData is opened.
            Call RegOpenKey(HKEY_DYN_DATA, "PerfStats\StartStat", sKey)
            Call RegQueryValueEx(sKey, "KERNEL\CPUUsage", 0, lType, sTest, lSize)
            Call RegCloseKey(sKey)

            Call RegOpenKey(HKEY_DYN_DATA, "PerfStats\StatData", mhStatKey)

        End If

        ' The result is discarded; this first sample gives a caller's first Usage read a previous
        ' sample to compare against.
        sTest = Me.Usage

    End Sub

    Public Sub New()
        Class_Initialize_Renamed()
    End Sub

    Private Sub Class_Terminate_Renamed()

        Dim sKey As Integer
        Dim sTest As Integer

        If mblnIsNT Then

            ' The counter is removed before its query is closed.
            Call PdhRemoveCounter(mhCounter)
            Call PdhCloseQuery(mhQuery)

        Else

            Call RegCloseKey(mhStatKey)

            ' Reading StopStat ends the statistic that StartStat began.
            Call RegOpenKey(HKEY_DYN_DATA, "PerfStats\StopStat", sKey)
            Call RegQueryValueEx(sKey, "KERNEL\CPUUsage", 0, lType, sTest, lSize)
            Call RegCloseKey(sKey)

        End If

    End Sub
End Class
