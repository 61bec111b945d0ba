' Moves OPOS device settings between INI-style setup files and the registry under
' HKEY_LOCAL_MACHINE, and picks the per-class root paths those settings live under.
' loadRegistryPathByCmdSize fills the RegKeyX and conX_RegistryKey variables from the 32-bit or
' 64-bit constants by process size, and GetRegSubKey turns a device class name into one of those
' roots, so the loader has to run before either is used. Reading goes through GetProfileString,
' which calls the Win32 profile API and then strips inline comments, tabs and double quotes. The
' ReadX functions pick a section from SINFO, PINFO, UINFO, NINFO or GINFO, and the numeric ones
' pass the text through Val. The GetX and SetX pairs hand a caller-built subkey path and a fixed
' value name to modRegedit, using DWORD calls for numeric settings and string calls for the rest.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Every member is shared because this is a Module, so each path variable below holds one
''' process-wide value that all callers see, and a change made by one caller is visible to every
''' other.
''' </summary>
Module modSetup
    'Registry key constants
    Public Const RegKeyPOSPrinter32 As String = "Software\OLEforRetail\ServiceOPOS\POSPrinter"
    ''' <summary>
    ''' A 64-bit process is not redirected, so naming Wow6432Node outright is how it reaches entries
    ''' kept in the 32-bit registry view.
    ''' </summary>
    Public Const RegKeyPOSPrinter64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\POSPrinter"
    ''' <summary>
    ''' Filled only by loadRegistryPathByCmdSize and returned by GetRegSubKey for "POSPrinter".
    ''' </summary>
    Public RegKeyPOSPrinter As String

    '-OLEforRetail registry------------------------------------------
    Public Const RegKeyCashDrawer32 As String = "Software\OLEforRetail\ServiceOPOS\CashDrawer"
    Public Const RegKeyCashDrawer64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\CashDrawer"

    ''' <summary>
    ''' Returned by GetRegSubKey for "CashDrawer".
    ''' </summary>
    Public RegKeyCashDrawer As String


    Public Const RegKeyScanner32 As String = "Software\OLEforRetail\ServiceOPOS\Scanner"
    Public Const RegKeyScanner64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\Scanner"

    ''' <summary>
    ''' Returned by GetRegSubKey for "Scanner".
    ''' </summary>
    Public RegKeyScanner As String


    Public Const RegKeyLineDisplay32 As String = "Software\OLEforRetail\ServiceOPOS\LineDisplay"
    Public Const RegKeyLineDisplay64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\LineDisplay"

    ''' <summary>
    ''' Returned by GetRegSubKey for "LineDisplay".
    ''' </summary>
    Public RegKeyLineDisplay As String

    Public Const RegKeyMSR32 As String = "Software\OLEforRetail\ServiceOPOS\MSR"
    Public Const RegKeyMSR64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\MSR"

    ''' <summary>
    ''' Returned by GetRegSubKey for "MSR".
    ''' </summary>
    Public RegKeyMSR As String


    Public Const RegKeyTemp32 As String = "Software\OLEforRetail\ServiceOPOS\Temp"
    Public Const RegKeyTemp64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\Temp"

    ''' <summary>
    ''' Chosen by the loader like the others, but GetRegSubKey has no case that returns it, so it is
    ''' only reached by reading this variable directly.
    ''' </summary>
    Public RegKeyTemp As String
    
    ''' <summary>
    ''' This second family repeats the RegKey paths text for text. The two families must change
    ''' together, or code using one family would address different keys from code using the other.
    ''' </summary>
    Public Const conPOSPrinter_RegistryKey32 As String = "Software\OLEforRetail\ServiceOPOS\POSPrinter"
    Public Const conPOSPrinter_RegistryKey64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\POSPrinter"

    ''' <summary>
    ''' Like RegKeyPOSPrinter, this is Nothing until loadRegistryPathByCmdSize runs.
    ''' </summary>
    Public conPOSPrinter_RegistryKey As String

    Public Const conCashDrawer_RegistryKey32 As String = "Software\OLEforRetail\ServiceOPOS\CashDrawer"
    Public Const conCashDrawer_RegistryKey64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\CashDrawer"

    Public conCashDrawer_RegistryKey As String

    Public Const conScanner_RegistryKey32 As String = "Software\OLEforRetail\ServiceOPOS\Scanner"
    Public Const conScanner_RegistryKey64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\Scanner"

    Public conScanner_RegistryKey As String

    Public Const conLineDisplay_RegistryKey32 As String = "Software\OLEforRetail\ServiceOPOS\LineDisplay"
    Public Const conLineDisplay_RegistryKey64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\LineDisplay"

    Public conLineDisplay_RegistryKey As String


    Public Const conMSR_RegistryKey32 As String = "Software\OLEforRetail\ServiceOPOS\MSR"
    Public Const conMSR_RegistryKey64 As String = "Software\Wow6432Node\OLEforRetail\ServiceOPOS\MSR"

    ''' <summary>
    ''' The con family has no Temp entry, so only RegKeyTemp covers that path.
    ''' </summary>
    Public conMSR_RegistryKey As String


    ''' <summary>
    ''' Chooses the registry paths for this process. It must run before any code reads a RegKeyX or
    ''' conX_RegistryKey variable, because until then they are all Nothing and GetRegSubKey hands
    ''' back Nothing even for known classes. Calling it again only reassigns the same values.
    ''' </summary>
    Public Sub loadRegistryPathByCmdSize()
        ' IntPtr.Size reports the pointer size of the running process, not of Windows. A 32-bit
        ' build on 64-bit Windows sees 4 and takes the Else branch with the plain paths, which the
        ' registry then redirects into Wow6432Node for it.
        If (IntPtr.Size = 8) Then
            RegKeyPOSPrinter = RegKeyPOSPrinter64
            RegKeyCashDrawer = RegKeyCashDrawer64
            RegKeyScanner = RegKeyScanner64
            RegKeyLineDisplay = RegKeyLineDisplay64
            RegKeyMSR = RegKeyMSR64
            ' RegKeyTemp is set here too, although GetRegSubKey never returns it.
            RegKeyTemp = RegKeyTemp64
            'Registry key constants
            conPOSPrinter_RegistryKey = conPOSPrinter_RegistryKey64

            conCashDrawer_RegistryKey = conCashDrawer_RegistryKey64

            conScanner_RegistryKey = conScanner_RegistryKey64

            conLineDisplay_RegistryKey = conLineDisplay_RegistryKey64

            conMSR_RegistryKey = conMSR_RegistryKey64
        Else
            ' With a pointer size of 4, every variable takes the plain 32-bit path.
            RegKeyPOSPrinter = RegKeyPOSPrinter32
            RegKeyCashDrawer = RegKeyCashDrawer32
            RegKeyScanner = RegKeyScanner32
            RegKeyLineDisplay = RegKeyLineDisplay32
            RegKeyMSR = RegKeyMSR32
            RegKeyTemp = RegKeyTemp32
            'Registry key constants
            conPOSPrinter_RegistryKey = conPOSPrinter_RegistryKey32

            conCashDrawer_RegistryKey = conCashDrawer_RegistryKey32

            conScanner_RegistryKey = conScanner_RegistryKey32

            conLineDisplay_RegistryKey = conLineDisplay_RegistryKey32

            conMSR_RegistryKey = conMSR_RegistryKey32
        End If
    End Sub

    ''' <summary>
    ''' Matching is case-insensitive because of Option Compare Text, so "scanner" and "SCANNER" both
    ''' return RegKeyScanner. Only the five listed classes map to a path, and Temp is not among
    ''' them.
    ''' </summary>
    Public Function GetRegSubKey(ByVal DeviceClass As String) As String
        Select Case DeviceClass
            Case "POSPrinter"
                GetRegSubKey = RegKeyPOSPrinter
            Case "CashDrawer"
                GetRegSubKey = RegKeyCashDrawer
            Case "LineDisplay"
                GetRegSubKey = RegKeyLineDisplay
            Case "Scanner"
                GetRegSubKey = RegKeyScanner
            Case "MSR"
                GetRegSubKey = RegKeyMSR
            ' Any other name, including an empty string, yields "" rather than Nothing. So an
            ' unknown class gives an empty string, while a known class read before the paths are
            ' loaded gives Nothing.
            Case Else
                GetRegSubKey = ""
                Exit Function
        End Select
    End Function

    'Winapi.for ini file usage

    Private Declare Function GetPrivateProfileString Lib "KERNEL32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    'Esc
    Public ESC As New VB6.FixedLengthString(1)

    'Constants for winapi.for Registry usage
    Public Const OPOS_SUCCESS As Short = 0
    Public Const PTR_S_RECEIPT As Short = 2

    ''' <summary>
    ''' One module-level OPOSCls reference shared by all code that uses this module; it stays
    ''' Nothing until some code assigns it.
    ''' </summary>
    Public gobjOPOS As OPOSCls

    '------------------------------
    'Split2 extends vb.Split()
    '------------------------------
    Public Function Split2(ByVal strExpression As String, ByVal strDelimiter As String, ByVal Index As Integer) As String

        ' Declared without a type, so under Option Strict Off it is an Object and the array is
        ' used through late binding.
        Dim arr

        ' An empty expression gives a one-element array holding "", and an empty delimiter gives
        ' the whole expression as the single element. Split matches the delimiter case-sensitively
        ' by default, whatever Option Compare says.
        arr = Split(strExpression, strDelimiter)
        ' Only an index past the last element is guarded. With "COM1,9600" and "," the array is
        ' {"COM1", "9600"} with upper bound 1, so index 1 returns "9600" and index 2 returns "".
        If UBound(arr) < Index Then Return ""
        Split2 = arr(Index)

    End Function
    ''' <summary>
    ''' Reads one value from an INI file and cleans it up: text from the first semicolon on is
    ''' dropped, tabs and double quotes become spaces, and the ends are trimmed. For Port=COM1 ;
    ''' main the API returns "COM1 ; main"; the semicolon sits at position 6, Left keeps "COM1 " and
    ''' Trim gives "COM1". A missing key, section or file yields the empty default with a count of
    ''' 0, so the result is "". Quotes and tabs inside a value are turned into spaces rather than
    ''' removed, so a"b becomes "a b".
    ''' </summary>
    Public Function GetProfileString(ByVal strFileName As String, ByVal strGroup As String, ByVal strKey As String) As String

        ' The buffer length of 255 is what is passed as nSize, so no value longer than 254
        ' characters can come back.
        Dim ReturnedString As New VB6.FixedLengthString(255)
        ' The number of characters the API reports copying; it is used only when no semicolon is
        ' found.
        Dim Result As Integer
        ' The 1-based position of the first semicolon in the buffer, or 0 when there is none.
        Dim nComment As Integer

        'Get value (default is empty)
        Result = GetPrivateProfileString(strGroup, strKey, "", ReturnedString.Value, Len(ReturnedString.Value), strFileName)
        'Delete comment
        nComment = InStr(1, ReturnedString.Value, ";")
        ' With no semicolon, Result marks where the returned value ends inside the fixed-length
        ' buffer, so Left drops the unused rest of the 255 characters.
        If nComment = 0 Then
            ReturnedString.Value = Left(ReturnedString.Value, Result)
        Else
            ' A semicolon anywhere in the value ends it, so a value cannot itself contain a
            ' semicolon; the comment text and everything after it are lost.
            ReturnedString.Value = Left(ReturnedString.Value, nComment - 1)
        End If
        'Delete tab space
        ReturnedString.Value = Replace(ReturnedString.Value, vbTab, Chr(32))
        'Delete dbl quote
        ReturnedString.Value = Replace(ReturnedString.Value, Chr(34), Chr(32))
        'Trim space
        GetProfileString = Trim(ReturnedString.Value)

    End Function

    '--Read Profile String[DeviceClass]---------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadDeviceClassS(ByVal strFileName As String) As String

        ' The five DeviceClass readers differ only in section: the S suffix reads SINFO, P reads
        ' PINFO, U reads UINFO, N reads NINFO and G reads GINFO. A value of POSPrinter,
        ' CashDrawer, LineDisplay, Scanner or MSR is one that GetRegSubKey maps to a root path;
        ' any other value comes back from it as "".
        ReadDeviceClassS = GetProfileString(strFileName, "SINFO", "DeviceClass")

    End Function
    ''' <summary>
    ''' The PINFO variant. An entry missing from PINFO is not looked up in the other sections; it
    ''' just comes back as "".
    ''' </summary>
    Public Function ReadDeviceClassP(ByVal strFileName As String) As String

        ReadDeviceClassP = GetProfileString(strFileName, "PINFO", "DeviceClass")

    End Function
    ''' <summary>
    ''' The UINFO variant, with the same cleanup and the same empty result when the key is absent.
    ''' </summary>
    Public Function ReadDeviceClassU(ByVal strFileName As String) As String

        ReadDeviceClassU = GetProfileString(strFileName, "UINFO", "DeviceClass")

    End Function
    ''' <summary>
    ''' The NINFO variant.
    ''' </summary>
    Public Function ReadDeviceClassN(ByVal strFileName As String) As String

        ReadDeviceClassN = GetProfileString(strFileName, "NINFO", "DeviceClass")

    End Function
    ''' <summary>
    ''' Like the other section readers, this returns "" when GINFO or the key is absent.
    ''' </summary>
    Public Function ReadDeviceClassG(ByVal strFileName As String) As String

        ReadDeviceClassG = GetProfileString(strFileName, "GINFO", "DeviceClass")

    End Function
    '--Read Profile String[DeviceName]---------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadDeviceNameS(ByVal strFileName As String) As String

        ' DeviceName is kept as text with no Val applied, so digits and letters pass through
        ' unchanged apart from the GetProfileString cleanup.
        ReadDeviceNameS = GetProfileString(strFileName, "SINFO", "DeviceName")

    End Function
    ''' <summary>
    ''' Reads DeviceName from PINFO.
    ''' </summary>
    Public Function ReadDeviceNameP(ByVal strFileName As String) As String

        ReadDeviceNameP = GetProfileString(strFileName, "PINFO", "DeviceName")

    End Function
    Public Function ReadDeviceNameU(ByVal strFileName As String) As String

        ReadDeviceNameU = GetProfileString(strFileName, "UINFO", "DeviceName")

    End Function
    Public Function ReadDeviceNameN(ByVal strFileName As String) As String

        ReadDeviceNameN = GetProfileString(strFileName, "NINFO", "DeviceName")

    End Function
    ''' <summary>
    ''' The GINFO variant of DeviceName.
    ''' </summary>
    Public Function ReadDeviceNameG(ByVal strFileName As String) As String

        ReadDeviceNameG = GetProfileString(strFileName, "GINFO", "DeviceName")

    End Function

    '2002/09/09
    'Convert for VB6
    Public Function GetDeviceName(ByVal strSubKeyName As String) As String

        ' The function's own return variable is passed to GetRegStringV2, so the result is
        ' whatever that call leaves in it; if nothing is stored there, it stays Nothing.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "DeviceName", GetDeviceName)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetDeviceName(ByVal strSubKeyName As String, ByVal strDeviceName As String)

        ' Writes the DeviceName value under HKEY_LOCAL_MACHINE, where Windows normally requires
        ' elevated rights to write.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "DeviceName", strDeviceName)
    End Sub
    '--Read Profile String[DeviceDesc]---------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadDeviceDescS(ByVal strFileName As String) As String

        ' The section is chosen as in the DeviceClass readers.
        ReadDeviceDescS = GetProfileString(strFileName, "SINFO", "DeviceDesc")

    End Function
    Public Function ReadDeviceDescP(ByVal strFileName As String) As String

        ReadDeviceDescP = GetProfileString(strFileName, "PINFO", "DeviceDesc")

    End Function
    Public Function ReadDeviceDescU(ByVal strFileName As String) As String

        ReadDeviceDescU = GetProfileString(strFileName, "UINFO", "DeviceDesc")

    End Function
    Public Function ReadDeviceDescN(ByVal strFileName As String) As String

        ReadDeviceDescN = GetProfileString(strFileName, "NINFO", "DeviceDesc")

    End Function
    ''' <summary>
    ''' The GINFO variant of DeviceDesc, with the same cleanup.
    ''' </summary>
    Public Function ReadDeviceDescG(ByVal strFileName As String) As String

        ReadDeviceDescG = GetProfileString(strFileName, "GINFO", "DeviceDesc")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetDeviceDesc(ByVal strSubKeyName As String) As String

        ' Same pattern as GetDeviceName: the value comes back through the function's own return
        ' variable.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "DeviceDesc", GetDeviceDesc)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetDeviceDesc(ByVal strSubKeyName As String, ByVal strDeviceDesc As String)

        ' The counterpart of GetDeviceDesc, writing the same value name.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "DeviceDesc", strDeviceDesc)
    End Sub
    '--Read Profile String[DriverClassGUID]----------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadDriverClassGUIDU(ByVal strFileName As String) As String

        ' DriverClassGUID is read only from UINFO; this module has no reader for the other
        ' sections.
        ReadDriverClassGUIDU = GetProfileString(strFileName, "UINFO", "DriverClassGUID")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetDriverClassGUID(ByVal strSubKeyName As String) As String

        ' Starting from "" makes the function return an empty string, not Nothing, when
        ' GetRegStringV2 stores nothing; the other string getters here have no such start value.
        GetDriverClassGUID = ""
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "DriverClassGUID", GetDriverClassGUID)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetDriverClassGUID(ByVal strSubKeyName As String, ByVal strDriverClassGUID As String)

        ' Stored as a string value, the same kind that GetDriverClassGUID reads.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "DriverClassGUID", strDriverClassGUID)
    End Sub
    '--Read Profile String[SOName]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadSONameS(ByVal strFileName As String) As String

        ' SOName comes from the INI file under its own key, but the registry pair below stores it
        ' as the key's unnamed value.
        ReadSONameS = GetProfileString(strFileName, "SINFO", "SOName")

    End Function
    Public Function ReadSONameP(ByVal strFileName As String) As String

        ' Reads SOName from PINFO.
        ReadSONameP = GetProfileString(strFileName, "PINFO", "SOName")

    End Function
    Public Function ReadSONameU(ByVal strFileName As String) As String

        ReadSONameU = GetProfileString(strFileName, "UINFO", "SOName")

    End Function
    Public Function ReadSONameN(ByVal strFileName As String) As String

        ReadSONameN = GetProfileString(strFileName, "NINFO", "SOName")

    End Function
    ''' <summary>
    ''' The GINFO variant of SOName.
    ''' </summary>
    Public Function ReadSONameG(ByVal strFileName As String) As String

        ReadSONameG = GetProfileString(strFileName, "GINFO", "SOName")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetSOName(ByVal strSubKeyName As String) As String

        ' By registry convention, the empty value name is the key's default (unnamed) value, so
        ' the SOName is the key's own default data rather than a named entry.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "", GetSOName)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetSOName(ByVal strSubKeyName As String, ByVal strSOName As String)
        ' Writes the key's default value; reading it back goes through GetSOName with the same
        ' empty name.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "", strSOName)
    End Sub

    '--Read Profile String[ADKConfig]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadADKConfigS(ByVal strFileName As String) As String

        ' ADKConfig is read as text for any of the five sections.
        ReadADKConfigS = GetProfileString(strFileName, "SINFO", "ADKConfig")

    End Function
    Public Function ReadADKConfigP(ByVal strFileName As String) As String

        ReadADKConfigP = GetProfileString(strFileName, "PINFO", "ADKConfig")

    End Function
    Public Function ReadADKConfigU(ByVal strFileName As String) As String

        ReadADKConfigU = GetProfileString(strFileName, "UINFO", "ADKConfig")

    End Function
    Public Function ReadADKConfigN(ByVal strFileName As String) As String

        ReadADKConfigN = GetProfileString(strFileName, "NINFO", "ADKConfig")

    End Function
    Public Function ReadADKConfigG(ByVal strFileName As String) As String

        ReadADKConfigG = GetProfileString(strFileName, "GINFO", "ADKConfig")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetADKConfig(ByVal strSubKeyName As String) As String

        ' Reads the named string value ADKConfig.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "ADKConfig", GetADKConfig)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetADKConfig(ByVal strSubKeyName As String, ByVal strADKConfig As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "ADKConfig", strADKConfig)
    End Sub

    '--Read Profile String[Port]----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadPortS(ByVal strFileName As String) As String

        ' Port stays text, and a semicolon in the INI value would end it early.
        ReadPortS = GetProfileString(strFileName, "SINFO", "Port")

    End Function
    Public Function ReadPortP(ByVal strFileName As String) As String

        ' Reads Port from PINFO.
        ReadPortP = GetProfileString(strFileName, "PINFO", "Port")

    End Function
    Public Function ReadPortU(ByVal strFileName As String) As String

        ReadPortU = GetProfileString(strFileName, "UINFO", "Port")

    End Function
    Public Function ReadPortN(ByVal strFileName As String) As String

        ReadPortN = GetProfileString(strFileName, "NINFO", "Port")

    End Function
    Public Function ReadPortG(ByVal strFileName As String) As String

        ' The GINFO variant returns text, unlike the numeric GINFO readers, which return Long.
        ReadPortG = GetProfileString(strFileName, "GINFO", "Port")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetPort(ByVal strSubKeyName As String) As String

        ' Port is stored as a string value, not a DWORD.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Port", GetPort)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetPort(ByVal strSubKeyName As String, ByVal strPort As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Port", strPort)
    End Sub
    '--Read Profile String[Vid]----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadVidU(ByVal strFileName As String) As String

        ' Vid and Pid are read only from UINFO.
        ReadVidU = GetProfileString(strFileName, "UINFO", "Vid")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetVid(ByVal strSubKeyName As String) As String

        ' Kept as a string, so any leading zeros in the INI text survive into the registry.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Vid", GetVid)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetVid(ByVal strSubKeyName As String, ByVal strVid As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Vid", strVid)
    End Sub
    '--Read Profile String[Pid]----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadPidU(ByVal strFileName As String) As String

        ' Read from UINFO only, like Vid.
        ReadPidU = GetProfileString(strFileName, "UINFO", "Pid")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetPid(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Pid", GetPid)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetPid(ByVal strSubKeyName As String, ByVal strPid As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Pid", strPid)
    End Sub
    '2002/09/09
    'Convert for VB6
    Public Function GetSymbolicLink(ByVal strSubKeyName As String) As String

        ' SymbolicLink has a registry getter and setter but no INI reader in this module.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "SymbolicLink", GetSymbolicLink)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetSymbolicLink(ByVal strSubKeyName As String, ByVal strSymbolicLink As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "SymbolicLink", strSymbolicLink)

    End Sub
    '--Read Profile String[TCP/IP]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadTcpIpN(ByVal strFileName As String) As String

        ' TcpIp is read only from NINFO.
        ReadTcpIpN = GetProfileString(strFileName, "NINFO", "TcpIp")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetTcpIp(ByVal strSubKeyName As String) As String

        ' Stored as text.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "TcpIp", GetTcpIp)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetTcpIp(ByVal strSubKeyName As String, ByVal strTcpIp As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "TcpIp", strTcpIp)
    End Sub

    '--Read Profile String[Baudrate]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadBaudrateS(ByVal strFileName As String) As Integer

        ' Val reads the leading number and ignores the rest: "9600 bps" gives 9600, "abc" or an
        ' empty value gives 0, and "&H10" gives 16. Val also skips embedded spaces, and
        ' GetProfileString has already turned tabs and quotes into spaces, so "96 00" gives 9600.
        ' Under Option Strict Off the Double is narrowed to Integer with round-half-to-even, so
        ' "2.5" gives 2 and "3.5" gives 4.
        ReadBaudrateS = Val(GetProfileString(strFileName, "SINFO", "Baudrate"))

    End Function
    Public Function ReadBaudrateP(ByVal strFileName As String) As Integer

        ' Same Val conversion, from PINFO; a value above the Integer range raises an overflow
        ' during the narrowing.
        ReadBaudrateP = Val(GetProfileString(strFileName, "PINFO", "Baudrate"))

    End Function
    Public Function ReadBaudrateU(ByVal strFileName As String) As Integer

        ReadBaudrateU = Val(GetProfileString(strFileName, "UINFO", "Baudrate"))

    End Function
    Public Function ReadBaudrateN(ByVal strFileName As String) As Integer

        ReadBaudrateN = Val(GetProfileString(strFileName, "NINFO", "Baudrate"))

    End Function
    ''' <summary>
    ''' The GINFO readers return Long rather than Integer, so a value above 2147483647, which would
    ''' overflow in the other readers, fits only here.
    ''' </summary>
    Public Function ReadBaudrateG(ByVal strFileName As String) As Long

        ' The Val result is narrowed to Long, again rounding half to even.
        ReadBaudrateG = Val(GetProfileString(strFileName, "GINFO", "Baudrate"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetBaudrate(ByVal strSubKeyName As String) As Integer

        ' A DWORD value. The function's Integer return variable receives whatever GetRegDwordV2
        ' stores, and stays 0 when it stores nothing.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Baudrate", GetBaudrate)
    End Function

    '2006/05/18
    'Convert for VB6
    Public Sub SetBaudrate(ByVal strSubKeyName As String, ByVal lngBaudrate As Integer)
        ' Written as a DWORD, so GetBaudrate reads it back as a number; the INI text form is not
        ' kept.
        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Baudrate", lngBaudrate)
    End Sub
    '--Read Profile String[BitLength]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadBitLengthS(ByVal strFileName As String) As Integer

        ' BitLength follows the Baudrate pattern: text through Val, then Integer, or Long for
        ' GINFO.
        ReadBitLengthS = Val(GetProfileString(strFileName, "SINFO", "BitLength"))

    End Function
    Public Function ReadBitLengthP(ByVal strFileName As String) As Integer

        ReadBitLengthP = Val(GetProfileString(strFileName, "PINFO", "BitLength"))

    End Function
    Public Function ReadBitLengthU(ByVal strFileName As String) As Integer

        ReadBitLengthU = Val(GetProfileString(strFileName, "UINFO", "BitLength"))

    End Function
    Public Function ReadBitLengthN(ByVal strFileName As String) As Integer

        ReadBitLengthN = Val(GetProfileString(strFileName, "NINFO", "BitLength"))

    End Function
    ''' <summary>
    ''' The Long result, as for every numeric GINFO reader.
    ''' </summary>
    Public Function ReadBitLengthG(ByVal strFileName As String) As Long

        ReadBitLengthG = Val(GetProfileString(strFileName, "GINFO", "BitLength"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetBitLength(ByVal strSubKeyName As String) As Integer

        ' A DWORD value, like Baudrate.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "BitLength", GetBitLength)
    End Function

    '2006/05/18
    'Convert for VB6
    Public Sub SetBitLength(ByVal strSubKeyName As String, ByVal lngBitLength As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "BitLength", lngBitLength)
    End Sub
    '--Read Profile String[Parity]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadParityS(ByVal strFileName As String) As Integer

        ' Parity is numeric here and read through Val; ParitySel further down keeps its own text.
        ReadParityS = Val(GetProfileString(strFileName, "SINFO", "Parity"))

    End Function
    Public Function ReadParityP(ByVal strFileName As String) As Integer

        ReadParityP = Val(GetProfileString(strFileName, "PINFO", "Parity"))

    End Function
    Public Function ReadParityU(ByVal strFileName As String) As Integer

        ReadParityU = Val(GetProfileString(strFileName, "UINFO", "Parity"))

    End Function
    Public Function ReadParityN(ByVal strFileName As String) As Integer

        ReadParityN = Val(GetProfileString(strFileName, "NINFO", "Parity"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadParityG(ByVal strFileName As String) As Long

        ReadParityG = Val(GetProfileString(strFileName, "GINFO", "Parity"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetParity(ByVal strSubKeyName As String) As Integer

        ' Reads the DWORD value Parity.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Parity", GetParity)
    End Function

    '2006/05/18
    'Convert for VB6
    Public Sub SetParity(ByVal strSubKeyName As String, ByVal lngParity As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Parity", lngParity)
    End Sub
    '--Read Profile String[Stop]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadStopS(ByVal strFileName As String) As Integer

        ' Stop is numeric like Parity, so a non-numeric entry gives 0.
        ReadStopS = Val(GetProfileString(strFileName, "SINFO", "Stop"))

    End Function
    Public Function ReadStopP(ByVal strFileName As String) As Integer

        ReadStopP = Val(GetProfileString(strFileName, "PINFO", "Stop"))

    End Function
    Public Function ReadStopU(ByVal strFileName As String) As Integer

        ReadStopU = Val(GetProfileString(strFileName, "UINFO", "Stop"))

    End Function
    Public Function ReadStopN(ByVal strFileName As String) As Integer

        ReadStopN = Val(GetProfileString(strFileName, "NINFO", "Stop"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadStopG(ByVal strFileName As String) As Long

        ReadStopG = Val(GetProfileString(strFileName, "GINFO", "Stop"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetStop(ByVal strSubKeyName As String) As Integer

        ' Reads the DWORD value Stop.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Stop", GetStop)
    End Function

    '2006/05/18
    'Convert for VB6
    Public Sub SetStop(ByVal strSubKeyName As String, ByVal lngStop As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Stop", lngStop)
    End Sub
    '--Read Profile String[XonXoff]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadXonXoffS(ByVal strFileName As String) As Integer

        ' XonXoff goes through Val, so "1 ; on" keeps "1 " and gives 1.
        ReadXonXoffS = Val(GetProfileString(strFileName, "SINFO", "XonXoff"))

    End Function
    Public Function ReadXonXoffP(ByVal strFileName As String) As Integer

        ReadXonXoffP = Val(GetProfileString(strFileName, "PINFO", "XonXoff"))

    End Function
    Public Function ReadXonXoffU(ByVal strFileName As String) As Integer

        ReadXonXoffU = Val(GetProfileString(strFileName, "UINFO", "XonXoff"))

    End Function
    Public Function ReadXonXoffN(ByVal strFileName As String) As Integer

        ReadXonXoffN = Val(GetProfileString(strFileName, "NINFO", "XonXoff"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadXonXoffG(ByVal strFileName As String) As Long

        ReadXonXoffG = Val(GetProfileString(strFileName, "GINFO", "XonXoff"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetXonXoff(ByVal strSubKeyName As String) As Integer

        ' Reads the DWORD value XonXoff.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "XonXoff", GetXonXoff)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetXonXoff(ByVal strSubKeyName As String, ByVal lngXonXoff As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "XonXoff", lngXonXoff)
    End Sub
    '--Read Profile String[HandShake]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadHandShakeS(ByVal strFileName As String) As Integer

        ' HandShake is numeric and read like Baudrate.
        ReadHandShakeS = Val(GetProfileString(strFileName, "SINFO", "HandShake"))

    End Function
    Public Function ReadHandShakeP(ByVal strFileName As String) As Integer

        ReadHandShakeP = Val(GetProfileString(strFileName, "PINFO", "HandShake"))

    End Function
    Public Function ReadHandShakeU(ByVal strFileName As String) As Integer

        ReadHandShakeU = Val(GetProfileString(strFileName, "UINFO", "HandShake"))

    End Function
    Public Function ReadHandShakeN(ByVal strFileName As String) As Integer

        ReadHandShakeN = Val(GetProfileString(strFileName, "NINFO", "HandShake"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadHandShakeG(ByVal strFileName As String) As Long

        ReadHandShakeG = Val(GetProfileString(strFileName, "GINFO", "HandShake"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetHandShake(ByVal strSubKeyName As String) As Integer

        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "HandShake", GetHandShake)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetHandShake(ByVal strSubKeyName As String, ByVal lngHandShake As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "HandShake", lngHandShake)
    End Sub
    '--Read Profile String[InputBuf]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadInputBufS(ByVal strFileName As String) As Integer

        ' InputBuf is numeric and read like Baudrate.
        ReadInputBufS = Val(GetProfileString(strFileName, "SINFO", "InputBuf"))

    End Function
    Public Function ReadInputBufP(ByVal strFileName As String) As Integer

        ReadInputBufP = Val(GetProfileString(strFileName, "PINFO", "InputBuf"))

    End Function
    Public Function ReadInputBufU(ByVal strFileName As String) As Integer

        ReadInputBufU = Val(GetProfileString(strFileName, "UINFO", "InputBuf"))

    End Function
    Public Function ReadInputBufN(ByVal strFileName As String) As Integer

        ReadInputBufN = Val(GetProfileString(strFileName, "NINFO", "InputBuf"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadInputBufG(ByVal strFileName As String) As Long

        ReadInputBufG = Val(GetProfileString(strFileName, "GINFO", "InputBuf"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetInputBuf(ByVal strSubKeyName As String) As Integer

        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "InputBuf", GetInputBuf)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetInputBuf(ByVal strSubKeyName As String, ByVal lngInputBuf As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "InputBuf", lngInputBuf)
    End Sub
    '--Read Profile String[OutputBuf]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadOutputBufS(ByVal strFileName As String) As Integer

        ' OutputBuf is numeric and read like Baudrate.
        ReadOutputBufS = Val(GetProfileString(strFileName, "SINFO", "OutputBuf"))

    End Function
    Public Function ReadOutputBufP(ByVal strFileName As String) As Integer

        ReadOutputBufP = Val(GetProfileString(strFileName, "PINFO", "OutputBuf"))

    End Function
    Public Function ReadOutputBufU(ByVal strFileName As String) As Integer

        ReadOutputBufU = Val(GetProfileString(strFileName, "UINFO", "OutputBuf"))

    End Function
    Public Function ReadOutputBufN(ByVal strFileName As String) As Integer

        ReadOutputBufN = Val(GetProfileString(strFileName, "NINFO", "OutputBuf"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadOutputBufG(ByVal strFileName As String) As Long

        ReadOutputBufG = Val(GetProfileString(strFileName, "GINFO", "OutputBuf"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetOutputBuf(ByVal strSubKeyName As String) As Integer

        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "OutputBuf", GetOutputBuf)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetOutputBuf(ByVal strSubKeyName As String, ByVal lngOutputBuf As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "OutputBuf", lngOutputBuf)
    End Sub
    '--Read Profile String[Timeout]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadTimeoutS(ByVal strFileName As String) As Integer

        ' Timeout goes through Val, and because embedded spaces are skipped, "1000 500" yields
        ' 1000500, not 1000.
        ReadTimeoutS = Val(GetProfileString(strFileName, "SINFO", "Timeout"))

    End Function
    Public Function ReadTimeoutP(ByVal strFileName As String) As Integer

        ReadTimeoutP = Val(GetProfileString(strFileName, "PINFO", "Timeout"))

    End Function
    Public Function ReadTimeoutU(ByVal strFileName As String) As Integer

        ReadTimeoutU = Val(GetProfileString(strFileName, "UINFO", "Timeout"))

    End Function
    Public Function ReadTimeoutN(ByVal strFileName As String) As Integer

        ReadTimeoutN = Val(GetProfileString(strFileName, "NINFO", "Timeout"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadTimeoutG(ByVal strFileName As String) As Long

        ReadTimeoutG = Val(GetProfileString(strFileName, "GINFO", "Timeout"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetTimeout(ByVal strSubKeyName As String) As Integer

        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Timeout", GetTimeout)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetTimeout(ByVal strSubKeyName As String, ByVal lngTimeout As Integer)

        ' Writes the DWORD value Timeout.
        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Timeout", lngTimeout)
    End Sub
    '--Read Profile String[PortShare]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadPortShareS(ByVal strFileName As String) As Integer

        ' PortShare is numeric; an absent key gives 0.
        ReadPortShareS = Val(GetProfileString(strFileName, "SINFO", "PortShare"))

    End Function
    Public Function ReadPortShareP(ByVal strFileName As String) As Integer

        ReadPortShareP = Val(GetProfileString(strFileName, "PINFO", "PortShare"))

    End Function
    Public Function ReadPortShareU(ByVal strFileName As String) As Integer

        ReadPortShareU = Val(GetProfileString(strFileName, "UINFO", "PortShare"))

    End Function
    Public Function ReadPortShareN(ByVal strFileName As String) As Integer

        ReadPortShareN = Val(GetProfileString(strFileName, "NINFO", "PortShare"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadPortShareG(ByVal strFileName As String) As Long

        ReadPortShareG = Val(GetProfileString(strFileName, "GINFO", "PortShare"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetPortShare(ByVal strSubKeyName As String) As Integer

        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "PortShare", GetPortShare)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetPortShare(ByVal strSubKeyName As String, ByVal lngPortShare As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "PortShare", lngPortShare)
    End Sub
    '--Read Profile String[BaudrateSel]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadBaudrateSelS(ByVal strFileName As String) As String

        ' Unlike Baudrate, BaudrateSel is kept as text with no Val, so a value with commas such as
        ' "9600,19200" passes through whole.
        ReadBaudrateSelS = GetProfileString(strFileName, "SINFO", "BaudrateSel")

    End Function
    Public Function ReadBaudrateSelP(ByVal strFileName As String) As String

        ReadBaudrateSelP = GetProfileString(strFileName, "PINFO", "BaudrateSel")

    End Function
    Public Function ReadBaudrateSelU(ByVal strFileName As String) As String

        ReadBaudrateSelU = GetProfileString(strFileName, "UINFO", "BaudrateSel")

    End Function
    Public Function ReadBaudrateSelN(ByVal strFileName As String) As String

        ReadBaudrateSelN = GetProfileString(strFileName, "NINFO", "BaudrateSel")

    End Function
    Public Function ReadBaudrateSelG(ByVal strFileName As String) As String

        ' The GINFO variant returns String, unlike the numeric GINFO readers, which return Long.
        ReadBaudrateSelG = GetProfileString(strFileName, "GINFO", "BaudrateSel")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetBaudrateSel(ByVal strSubKeyName As String) As String

        ' A string value, not a DWORD, matching the text reader above.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "BaudrateSel", GetBaudrateSel)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetBaudrateSel(ByVal strSubKeyName As String, ByVal strBaudrateSel As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "BaudrateSel", strBaudrateSel)
    End Sub
    '--Read Profile String[BitLengthSel]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadBitLengthSelS(ByVal strFileName As String) As String

        ' BitLengthSel is kept as text, as are ParitySel, StopSel, XonXoffSel and HandShakeSel
        ' below.
        ReadBitLengthSelS = GetProfileString(strFileName, "SINFO", "BitLengthSel")

    End Function
    Public Function ReadBitLengthSelP(ByVal strFileName As String) As String

        ReadBitLengthSelP = GetProfileString(strFileName, "PINFO", "BitLengthSel")

    End Function
    Public Function ReadBitLengthSelU(ByVal strFileName As String) As String

        ReadBitLengthSelU = GetProfileString(strFileName, "UINFO", "BitLengthSel")

    End Function
    Public Function ReadBitLengthSelN(ByVal strFileName As String) As String

        ReadBitLengthSelN = GetProfileString(strFileName, "NINFO", "BitLengthSel")

    End Function
    Public Function ReadBitLengthSelG(ByVal strFileName As String) As String

        ReadBitLengthSelG = GetProfileString(strFileName, "GINFO", "BitLengthSel")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetBitLengthSel(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "BitLengthSel", GetBitLengthSel)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetBitLengthSel(ByVal strSubKeyName As String, ByVal strBitLengthSel As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "BitLengthSel", strBitLengthSel)
    End Sub
    '--Read Profile String[ParitySel]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadParitySelS(ByVal strFileName As String) As String

        ' ParitySel is text.
        ReadParitySelS = GetProfileString(strFileName, "SINFO", "ParitySel")

    End Function
    Public Function ReadParitySelP(ByVal strFileName As String) As String

        ReadParitySelP = GetProfileString(strFileName, "PINFO", "ParitySel")

    End Function
    Public Function ReadParitySelU(ByVal strFileName As String) As String

        ReadParitySelU = GetProfileString(strFileName, "UINFO", "ParitySel")

    End Function
    Public Function ReadParitySelN(ByVal strFileName As String) As String

        ReadParitySelN = GetProfileString(strFileName, "NINFO", "ParitySel")

    End Function
    ''' <summary>
    ''' The GINFO variant, returning text.
    ''' </summary>
    Public Function ReadParitySelG(ByVal strFileName As String) As String

        ReadParitySelG = GetProfileString(strFileName, "GINFO", "ParitySel")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetParitySel(ByVal strSubKeyName As String) As String

        ' Reads the string value ParitySel.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "ParitySel", GetParitySel)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetParitySel(ByVal strSubKeyName As String, ByVal strParitySel As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "ParitySel", strParitySel)
    End Sub
    '--Read Profile String[StopSel]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadStopSelS(ByVal strFileName As String) As String

        ' StopSel is text.
        ReadStopSelS = GetProfileString(strFileName, "SINFO", "StopSel")

    End Function
    Public Function ReadStopSelP(ByVal strFileName As String) As String

        ReadStopSelP = GetProfileString(strFileName, "PINFO", "StopSel")

    End Function
    Public Function ReadStopSelU(ByVal strFileName As String) As String

        ReadStopSelU = GetProfileString(strFileName, "UINFO", "StopSel")

    End Function
    Public Function ReadStopSelN(ByVal strFileName As String) As String

        ReadStopSelN = GetProfileString(strFileName, "NINFO", "StopSel")

    End Function
    ''' <summary>
    ''' The GINFO variant, returning text.
    ''' </summary>
    Public Function ReadStopSelG(ByVal strFileName As String) As String

        ReadStopSelG = GetProfileString(strFileName, "GINFO", "StopSel")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetStopSel(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "StopSel", GetStopSel)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetStopSel(ByVal strSubKeyName As String, ByVal strStopSel As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "StopSel", strStopSel)
    End Sub
    '--Read Profile String[XonXoffSel]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadXonXoffSelS(ByVal strFileName As String) As String

        ' XonXoffSel is text.
        ReadXonXoffSelS = GetProfileString(strFileName, "SINFO", "XonXoffSel")

    End Function
    Public Function ReadXonXoffSelP(ByVal strFileName As String) As String

        ReadXonXoffSelP = GetProfileString(strFileName, "PINFO", "XonXoffSel")

    End Function
    Public Function ReadXonXoffSelU(ByVal strFileName As String) As String

        ReadXonXoffSelU = GetProfileString(strFileName, "UINFO", "XonXoffSel")

    End Function
    Public Function ReadXonXoffSelN(ByVal strFileName As String) As String

        ReadXonXoffSelN = GetProfileString(strFileName, "NINFO", "XonXoffSel")

    End Function
    Public Function ReadXonXoffSelG(ByVal strFileName As String) As String

        ' The GINFO variant, returning text.
        ReadXonXoffSelG = GetProfileString(strFileName, "GINFO", "XonXoffSel")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetXonXoffSel(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "XonXoffSel", GetXonXoffSel)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetXonXoffSel(ByVal strSubKeyName As String, ByVal strXonXoffSel As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "XonXoffSel", strXonXoffSel)
    End Sub
    '--Read Profile String[HandShakeSel]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadHandShakeSelS(ByVal strFileName As String) As String

        ' HandShakeSel is text.
        ReadHandShakeSelS = GetProfileString(strFileName, "SINFO", "HandShakeSel")

    End Function
    Public Function ReadHandShakeSelP(ByVal strFileName As String) As String

        ReadHandShakeSelP = GetProfileString(strFileName, "PINFO", "HandShakeSel")

    End Function
    Public Function ReadHandShakeSelU(ByVal strFileName As String) As String

        ReadHandShakeSelU = GetProfileString(strFileName, "UINFO", "HandShakeSel")

    End Function
    Public Function ReadHandShakeSelN(ByVal strFileName As String) As String

        ReadHandShakeSelN = GetProfileString(strFileName, "NINFO", "HandShakeSel")

    End Function
    Public Function ReadHandShakeSelG(ByVal strFileName As String) As String

        ' The GINFO variant, returning text.
        ReadHandShakeSelG = GetProfileString(strFileName, "GINFO", "HandShakeSel")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetHandShakeSel(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "HandShakeSel", GetHandShakeSel)
    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetHandShakeSel(ByVal strSubKeyName As String, ByVal strHandShakeSel As String)

        ' A string value: each Sel setter writes text, while each plain setter above writes a
        ' DWORD.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "HandShakeSel", strHandShakeSel)
    End Sub
    '--Read Profile String[ISO]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadISOS(ByVal strFileName As String) As String

        ' ISO has readers for four sections only; there is no GINFO variant.
        ReadISOS = GetProfileString(strFileName, "SINFO", "ISO")

    End Function
    Public Function ReadISOP(ByVal strFileName As String) As String

        ReadISOP = GetProfileString(strFileName, "PINFO", "ISO")

    End Function
    Public Function ReadISOU(ByVal strFileName As String) As String

        ReadISOU = GetProfileString(strFileName, "UINFO", "ISO")

    End Function
    ''' <summary>
    ''' Reads ISO from NINFO.
    ''' </summary>
    Public Function ReadISON(ByVal strFileName As String) As String

        ReadISON = GetProfileString(strFileName, "NINFO", "ISO")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetISO(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "ISO", GetISO)

    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetISO(ByVal strSubKeyName As String, ByVal strTransSentinels As String)

        ' Whatever the parameter is called, the text is stored under the value name ISO.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "ISO", strTransSentinels)

    End Sub
    Public Function ReadJISOneS(ByVal strFileName As String) As String

        ' JISOne, like ISO, has no GINFO reader.
        ReadJISOneS = GetProfileString(strFileName, "SINFO", "JISOne")

    End Function
    Public Function ReadJISOneP(ByVal strFileName As String) As String

        ReadJISOneP = GetProfileString(strFileName, "PINFO", "JISOne")

    End Function
    Public Function ReadJISOneU(ByVal strFileName As String) As String

        ReadJISOneU = GetProfileString(strFileName, "UINFO", "JISOne")

    End Function
    Public Function ReadJISOneN(ByVal strFileName As String) As String

        ReadJISOneN = GetProfileString(strFileName, "NINFO", "JISOne")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetJISOne(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "JISOne", GetJISOne)

    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetJISOne(ByVal strSubKeyName As String, ByVal strTransSentinels As String)

        ' The text is stored under JISOne, whatever the parameter name says.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "JISOne", strTransSentinels)

    End Sub
    Public Function ReadJISTwoS(ByVal strFileName As String) As String

        ' JISTwo is read from four sections, with no GINFO reader.
        ReadJISTwoS = GetProfileString(strFileName, "SINFO", "JISTwo")

    End Function
    Public Function ReadJISTwoP(ByVal strFileName As String) As String

        ReadJISTwoP = GetProfileString(strFileName, "PINFO", "JISTwo")

    End Function
    Public Function ReadJISTwoU(ByVal strFileName As String) As String

        ReadJISTwoU = GetProfileString(strFileName, "UINFO", "JISTwo")

    End Function
    Public Function ReadJISTwoN(ByVal strFileName As String) As String

        ReadJISTwoN = GetProfileString(strFileName, "NINFO", "JISTwo")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetJISTwo(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "JISTwo", GetJISTwo)

    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetJISTwo(ByVal strSubKeyName As String, ByVal strTransSentinels As String)

        ' Stored under JISTwo.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "JISTwo", strTransSentinels)

    End Sub
    '--Read Profile String[TransmitSentinels]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadTransmitSentinelsS(ByVal strFileName As String) As String

        ' TransmitSentinels is kept as text and read from four sections.
        ReadTransmitSentinelsS = GetProfileString(strFileName, "SINFO", "TransmitSentinels")

    End Function
    Public Function ReadTransmitSentinelsP(ByVal strFileName As String) As String

        ReadTransmitSentinelsP = GetProfileString(strFileName, "PINFO", "TransmitSentinels")

    End Function
    Public Function ReadTransmitSentinelsU(ByVal strFileName As String) As String

        ReadTransmitSentinelsU = GetProfileString(strFileName, "UINFO", "TransmitSentinels")

    End Function
    Public Function ReadTransmitSentinelsN(ByVal strFileName As String) As String

        ReadTransmitSentinelsN = GetProfileString(strFileName, "NINFO", "TransmitSentinels")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetTransmitSentinels(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "TransmitSentinels", GetTransmitSentinels)

    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetTransmitSentinels(ByVal strSubKeyName As String, ByVal strTransSentinels As String)

        ' Writes TransmitSentinels as a string value.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "TransmitSentinels", strTransSentinels)

    End Sub
    '--Read Profile String[Brightness]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadBrightnessS(ByVal strFileName As String) As String

        ' Brightness is text here, not a number: there is no Val, and the registry value is a
        ' string.
        ReadBrightnessS = GetProfileString(strFileName, "SINFO", "Brightness")

    End Function
    Public Function ReadBrightnessP(ByVal strFileName As String) As String

        ReadBrightnessP = GetProfileString(strFileName, "PINFO", "Brightness")

    End Function
    Public Function ReadBrightnessU(ByVal strFileName As String) As String

        ReadBrightnessU = GetProfileString(strFileName, "UINFO", "Brightness")

    End Function
    Public Function ReadBrightnessN(ByVal strFileName As String) As String

        ReadBrightnessN = GetProfileString(strFileName, "NINFO", "Brightness")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetBrightness(ByVal strSubKeyName As String) As String

        ' Reads the string value Brightness.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Brightness", GetBrightness)

    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetBrightness(ByVal strSubKeyName As String, ByVal strBrightness As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Brightness", strBrightness)

    End Sub
    '--Read Profile String[Blink]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadBlinkS(ByVal strFileName As String) As String

        ' Blink is text, like Brightness.
        ReadBlinkS = GetProfileString(strFileName, "SINFO", "Blink")

    End Function
    Public Function ReadBlinkP(ByVal strFileName As String) As String

        ReadBlinkP = GetProfileString(strFileName, "PINFO", "Blink")

    End Function
    Public Function ReadBlinkU(ByVal strFileName As String) As String

        ReadBlinkU = GetProfileString(strFileName, "UINFO", "Blink")

    End Function
    Public Function ReadBlinkN(ByVal strFileName As String) As String

        ReadBlinkN = GetProfileString(strFileName, "NINFO", "Blink")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetBlink(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Blink", GetBlink)

    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetBlink(ByVal strSubKeyName As String, ByVal strBlink As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Blink", strBlink)

    End Sub
    '--Read Profile String[InterCharWait]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadInterCharWaitS(ByVal strFileName As String) As String

        ' InterCharWait is kept as text, unlike the numeric Timeout, so "20ms" stays "20ms".
        ReadInterCharWaitS = GetProfileString(strFileName, "SINFO", "InterCharWait")

    End Function
    Public Function ReadInterCharWaitP(ByVal strFileName As String) As String

        ReadInterCharWaitP = GetProfileString(strFileName, "PINFO", "InterCharWait")

    End Function
    Public Function ReadInterCharWaitU(ByVal strFileName As String) As String

        ReadInterCharWaitU = GetProfileString(strFileName, "UINFO", "InterCharWait")

    End Function
    Public Function ReadInterCharWaitN(ByVal strFileName As String) As String

        ReadInterCharWaitN = GetProfileString(strFileName, "NINFO", "InterCharWait")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetInterCharWait(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "InterCharWait", GetInterCharWait)

    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetInterCharWait(ByVal strSubKeyName As String, ByVal strBlink As String)

        ' The parameter named strBlink carries the InterCharWait text.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "InterCharWait", strBlink)

    End Sub
    '--Read Profile String[Reverse]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadReverseS(ByVal strFileName As String) As String

        ' Reverse is text.
        ReadReverseS = GetProfileString(strFileName, "SINFO", "Reverse")

    End Function
    Public Function ReadReverseP(ByVal strFileName As String) As String

        ReadReverseP = GetProfileString(strFileName, "PINFO", "Reverse")

    End Function
    Public Function ReadReverseU(ByVal strFileName As String) As String

        ReadReverseU = GetProfileString(strFileName, "UINFO", "Reverse")

    End Function
    Public Function ReadReverseN(ByVal strFileName As String) As String

        ReadReverseN = GetProfileString(strFileName, "NINFO", "Reverse")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetReverse(ByVal strSubKeyName As String) As String

        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Reverse", GetReverse)

    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetReverse(ByVal strSubKeyName As String, ByVal strReverse As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Reverse", strReverse)

    End Sub
    '--Read Profile String[CharacterSet]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadCharacterSetS(ByVal strFileName As String) As String

        ' CharacterSet is kept as text, so digits are not converted.
        ReadCharacterSetS = GetProfileString(strFileName, "SINFO", "CharacterSet")

    End Function
    Public Function ReadCharacterSetP(ByVal strFileName As String) As String

        ReadCharacterSetP = GetProfileString(strFileName, "PINFO", "CharacterSet")

    End Function
    Public Function ReadCharacterSetU(ByVal strFileName As String) As String

        ReadCharacterSetU = GetProfileString(strFileName, "UINFO", "CharacterSet")

    End Function
    Public Function ReadCharacterSetN(ByVal strFileName As String) As String

        ReadCharacterSetN = GetProfileString(strFileName, "NINFO", "CharacterSet")

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetCharacterSet(ByVal strSubKeyName As String) As String

        ' Reads the string value CharacterSet.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "CharacterSet", GetCharacterSet)

    End Function
    '2002/09/09
    'Convert for VB6
    Public Sub SetCharacterSet(ByVal strSubKeyName As String, ByVal strCharacterSet As String)

        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "CharacterSet", strCharacterSet)

    End Sub
    '--Read Profile String[IdleSleep]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadIdleSleepS(ByVal strFileName As String) As Integer

        ' IdleSleep returns to the numeric pattern: Val, then Integer, or Long for GINFO.
        ReadIdleSleepS = Val(GetProfileString(strFileName, "SINFO", "IdleSleep"))

    End Function
    Public Function ReadIdleSleepP(ByVal strFileName As String) As Integer

        ReadIdleSleepP = Val(GetProfileString(strFileName, "PINFO", "IdleSleep"))

    End Function
    Public Function ReadIdleSleepU(ByVal strFileName As String) As Integer

        ReadIdleSleepU = Val(GetProfileString(strFileName, "UINFO", "IdleSleep"))

    End Function
    Public Function ReadIdleSleepN(ByVal strFileName As String) As Integer

        ReadIdleSleepN = Val(GetProfileString(strFileName, "NINFO", "IdleSleep"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadIdleSleepG(ByVal strFileName As String) As Long

        ReadIdleSleepG = Val(GetProfileString(strFileName, "GINFO", "IdleSleep"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetIdleSleep(ByVal strSubKeyName As String) As Integer

        ' Reads the DWORD value IdleSleep.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "IdleSleep", GetIdleSleep)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetIdleSleep(ByVal strSubKeyName As String, ByVal lngIdleSleep As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "IdleSleep", lngIdleSleep)
    End Sub
    '--Read Profile String[InputSleep]-----------------------------------------------------
    '                      [ImageSleep]
    '-------------------------------------------------------------------------------------
    Public Function ReadInputSleepS(ByVal strFileName As String) As Integer

        ' InputSleep and the ImageSleep readers below share one header and the same numeric
        ' pattern.
        ReadInputSleepS = Val(GetProfileString(strFileName, "SINFO", "InputSleep"))

    End Function
    Public Function ReadInputSleepP(ByVal strFileName As String) As Integer

        ReadInputSleepP = Val(GetProfileString(strFileName, "PINFO", "InputSleep"))

    End Function
    Public Function ReadInputSleepU(ByVal strFileName As String) As Integer

        ReadInputSleepU = Val(GetProfileString(strFileName, "UINFO", "InputSleep"))

    End Function
    Public Function ReadInputSleepN(ByVal strFileName As String) As Integer

        ReadInputSleepN = Val(GetProfileString(strFileName, "NINFO", "InputSleep"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadInputSleepG(ByVal strFileName As String) As Long

        ReadInputSleepG = Val(GetProfileString(strFileName, "GINFO", "InputSleep"))

    End Function
    ''' <summary>
    ''' ImageSleep uses the same sections and conversion as InputSleep, but a separate INI key.
    ''' </summary>
    Public Function ReadImageSleepS(ByVal strFileName As String) As Integer

        ReadImageSleepS = Val(GetProfileString(strFileName, "SINFO", "ImageSleep"))

    End Function
    Public Function ReadImageSleepP(ByVal strFileName As String) As Integer

        ReadImageSleepP = Val(GetProfileString(strFileName, "PINFO", "ImageSleep"))

    End Function
    Public Function ReadImageSleepU(ByVal strFileName As String) As Integer

        ReadImageSleepU = Val(GetProfileString(strFileName, "UINFO", "ImageSleep"))

    End Function
    Public Function ReadImageSleepN(ByVal strFileName As String) As Integer

        ReadImageSleepN = Val(GetProfileString(strFileName, "NINFO", "ImageSleep"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadImageSleepG(ByVal strFileName As String) As Long

        ReadImageSleepG = Val(GetProfileString(strFileName, "GINFO", "ImageSleep"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetInputSleep(ByVal strSubKeyName As String) As Integer

        ' Reads the DWORD value InputSleep.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "InputSleep", GetInputSleep)
    End Function
    Public Function GetImageSleep(ByVal strSubKeyName As String) As Integer

        ' ImageSleep is a separate DWORD value and does not share storage with InputSleep.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "ImageSleep", GetImageSleep)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetInputSleep(ByVal strSubKeyName As String, ByVal lngInputSleep As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "InputSleep", lngInputSleep)
    End Sub
    ''' <summary>
    ''' Writes only ImageSleep, leaving InputSleep unchanged.
    ''' </summary>
    Public Sub SetImageSleep(ByVal strSubKeyName As String, ByVal lngImageSleep As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "ImageSleep", lngImageSleep)
    End Sub

    '--Read Profile String[OpenLevel]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadOpenLevelS(ByVal strFileName As String) As Integer

        ' OpenLevel is numeric.
        ReadOpenLevelS = Val(GetProfileString(strFileName, "SINFO", "OpenLevel"))

    End Function
    Public Function ReadOpenLevelP(ByVal strFileName As String) As Integer

        ReadOpenLevelP = Val(GetProfileString(strFileName, "PINFO", "OpenLevel"))

    End Function
    Public Function ReadOpenLevelU(ByVal strFileName As String) As Integer

        ReadOpenLevelU = Val(GetProfileString(strFileName, "UINFO", "OpenLevel"))

    End Function
    Public Function ReadOpenLevelN(ByVal strFileName As String) As Integer

        ReadOpenLevelN = Val(GetProfileString(strFileName, "NINFO", "OpenLevel"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadOpenLevelG(ByVal strFileName As String) As Long

        ReadOpenLevelG = Val(GetProfileString(strFileName, "GINFO", "OpenLevel"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetOpenLevel(ByVal strSubKeyName As String) As Integer

        ' Reads the DWORD value OpenLevel.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "OpenLevel", GetOpenLevel)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetOpenLevel(ByVal strSubKeyName As String, ByVal lngOpenLevel As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "OpenLevel", lngOpenLevel)
    End Sub
    '--Read Profile String[PulseOnTime]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadPulseOnTimeS(ByVal strFileName As String) As Integer

        ' PulseOnTime is numeric, so "3.5" rounds to 4 and "2.5" to 2.
        ReadPulseOnTimeS = Val(GetProfileString(strFileName, "SINFO", "PulseOnTime"))

    End Function
    Public Function ReadPulseOnTimeP(ByVal strFileName As String) As Integer

        ReadPulseOnTimeP = Val(GetProfileString(strFileName, "PINFO", "PulseOnTime"))

    End Function
    Public Function ReadPulseOnTimeU(ByVal strFileName As String) As Integer

        ReadPulseOnTimeU = Val(GetProfileString(strFileName, "UINFO", "PulseOnTime"))

    End Function
    Public Function ReadPulseOnTimeN(ByVal strFileName As String) As Integer

        ReadPulseOnTimeN = Val(GetProfileString(strFileName, "NINFO", "PulseOnTime"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadPulseOnTimeG(ByVal strFileName As String) As Long

        ReadPulseOnTimeG = Val(GetProfileString(strFileName, "GINFO", "PulseOnTime"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetPulseOnTime(ByVal strSubKeyName As String) As Integer

        ' Reads the DWORD value PulseOnTime.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "PulseOnTime", GetPulseOnTime)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetPulseOnTime(ByVal strSubKeyName As String, ByVal lngPulseOnTime As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "PulseOnTime", lngPulseOnTime)

    End Sub
    '--Read Profile String[PulseOffTime]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadPulseOffTimeS(ByVal strFileName As String) As Integer

        ' PulseOffTime is numeric.
        ReadPulseOffTimeS = Val(GetProfileString(strFileName, "SINFO", "PulseOffTime"))

    End Function
    Public Function ReadPulseOffTimeP(ByVal strFileName As String) As Integer

        ReadPulseOffTimeP = Val(GetProfileString(strFileName, "PINFO", "PulseOffTime"))

    End Function
    Public Function ReadPulseOffTimeU(ByVal strFileName As String) As Integer

        ReadPulseOffTimeU = Val(GetProfileString(strFileName, "UINFO", "PulseOffTime"))

    End Function
    Public Function ReadPulseOffTimeN(ByVal strFileName As String) As Integer

        ReadPulseOffTimeN = Val(GetProfileString(strFileName, "NINFO", "PulseOffTime"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadPulseOffTimeG(ByVal strFileName As String) As Long

        ReadPulseOffTimeG = Val(GetProfileString(strFileName, "GINFO", "PulseOffTime"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetPulseOffTime(ByVal strSubKeyName As String) As Integer

        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "PulseOffTime", GetPulseOffTime)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetPulseOffTime(ByVal strSubKeyName As String, ByVal lngPulseOffTime As Integer)

        ' Writes the DWORD value PulseOffTime.
        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "PulseOffTime", lngPulseOffTime)

    End Sub
    '--Read Profile String[ConnectorPinNo]-----------------------------------------------------
    '
    '-------------------------------------------------------------------------------------
    Public Function ReadConnectorPinNoS(ByVal strFileName As String) As Integer

        ' ConnectorPinNo is numeric.
        ReadConnectorPinNoS = Val(GetProfileString(strFileName, "SINFO", "ConnectorPinNo"))

    End Function
    Public Function ReadConnectorPinNoP(ByVal strFileName As String) As Integer

        ReadConnectorPinNoP = Val(GetProfileString(strFileName, "PINFO", "ConnectorPinNo"))

    End Function
    Public Function ReadConnectorPinNoU(ByVal strFileName As String) As Integer

        ReadConnectorPinNoU = Val(GetProfileString(strFileName, "UINFO", "ConnectorPinNo"))

    End Function
    Public Function ReadConnectorPinNoN(ByVal strFileName As String) As Integer

        ReadConnectorPinNoN = Val(GetProfileString(strFileName, "NINFO", "ConnectorPinNo"))

    End Function
    ''' <summary>
    ''' Long result from GINFO.
    ''' </summary>
    Public Function ReadConnectorPinNoG(ByVal strFileName As String) As Long

        ReadConnectorPinNoG = Val(GetProfileString(strFileName, "GINFO", "ConnectorPinNo"))

    End Function
    '2002/09/09
    'Convert for VB6
    Public Function GetConnectorPinNo(ByVal strSubKeyName As String) As Integer

        ' Reads the DWORD value ConnectorPinNo.
        modRegedit.GetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "ConnectorPinNo", GetConnectorPinNo)
    End Function
    '2006/05/18
    'Convert for VB6
    Public Sub SetConnectorPinNo(ByVal strSubKeyName As String, ByVal lngConnectorPinNo As Integer)

        modRegedit.SetRegDwordV2(HKEY_LOCAL_MACHINE, strSubKeyName, "ConnectorPinNo", lngConnectorPinNo)

    End Sub

    '--Read from .exe file
    'Description
    'Version
    'By now, it is diclared to constant

    Public Function ReadDescription(ByVal strDeviceClass As String) As String

        ' Not read from any file: the text is fixed in code. Matching is case-insensitive under
        ' Option Compare Text, and a class with no Case, such as Scanner or MSR, leaves the result
        ' Nothing.
        Select Case strDeviceClass
            Case "POSPrinter"
                ReadDescription = "EasySet POS Printer OPOS Service Object."
            Case "LineDisplay"
                ReadDescription = "EasySet LineDisplay OPOS Service Object."
            Case "CashDrawer"
                ReadDescription = "EasySet Cash Drawer OPOS Service Object."
        End Select
    End Function
    Public Function GetDescription(ByVal strSubKeyName As String) As String

        ' Reads the string value Description.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Description", GetDescription)
    End Function
    Public Sub SetDescription(ByVal strSubKeyName As String, ByVal strDescription As String)

        ' Writes Description; ReadDescription can supply the text.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Description", strDescription)
    End Sub

    Public Function ReadVersion(ByVal strDeviceClass As String) As String

        ' The version text is fixed and the same for all three listed classes; any other class
        ' returns Nothing.
        Select Case strDeviceClass
            Case "POSPrinter"
                ReadVersion = "2.0.0.1"
            Case "LineDisplay"
                ReadVersion = "2.0.0.1"
            Case "CashDrawer"
                ReadVersion = "2.0.0.1"
        End Select
    End Function

    '2002/09/28 Add//////////////////////////////////////////////////////////////////////////////
    Public Function GetVersion(ByVal strSubKeyName As String)

        ' With no As clause, the function returns Object under Option Strict Off, so its result is
        ' Nothing rather than "" when GetRegStringV2 stores nothing.
        modRegedit.GetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Version", GetVersion)
    End Function

    Public Sub SetVersion(ByVal strSubKeyName As String, ByVal strVersion As String)

        ' Writes the string value Version.
        modRegedit.SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKeyName, "Version", strVersion)
    End Sub
    '//////////////////////////////////////////////////////////////////////////////2002/09/09 Add

    Public Function ExistKeyName(ByVal strSubKeyName As String) As Boolean

        ' Checks under HKEY_LOCAL_MACHINE only.
        ExistKeyName = ExistRegKey(HKEY_LOCAL_MACHINE, strSubKeyName) ' True is subkey is exist

    End Function

    Public Sub DeleteKeyName(ByVal strSubKeyName As String)
        ' Whether subkeys are removed as well is up to DeleteRegKey; this method only fixes the
        ' hive.
        DeleteRegKey(HKEY_LOCAL_MACHINE, strSubKeyName)
    End Sub

    Public Function ReadCommunicationNumber(ByVal strFileName As String) As Integer
        ' Reads CountNumber from the MaxNumber section rather than from a device section; a
        ' missing key or file, or a non-numeric value, gives 0.
        ReadCommunicationNumber = Val(GetProfileString(strFileName, "MaxNumber", "CountNumber"))
    End Function
End Module
