Imports System.Runtime.InteropServices

''' <summary>
''' This module holds only Win32 declarations, structures and constants. It runs no enumeration
''' itself.
''' </summary>
Friend Module modUsbSetup

#Region "USB用Win32Api"

    'バージョン1.4.08.00　2010/4/5　USB＋LPTに、同時物理接続した場合NO1がバッティングしてないか？調査
    Public Declare Function PBUTIL_NumberofDevices Lib "EasySet_Utilities.dll" (ByVal DriverClassGuid As String) As Integer

    '  Sankyo製品のIDを取得する
    '  pbutil.dllとusbsetup.basの違い：usbsetup.bas＝デバイスID  pbutil.dll=排他された文字列付きのデバイスID
    '  =============================================================================
    Public Declare Function PBUTIL_GetDeviceID Lib "EasySet_Utilities.dll" (ByVal DriverClassGuid As String, ByVal index As Integer, ByVal ibuffSize As Integer, ByVal DeviceID As String) As Integer

    ' Function to create a DeviceInfoList (No need to destroy the list)
    Public Declare Function SetupDiCreateDeviceInfoList Lib "setupapi.dll" Alias "SetupDiCreateDeviceInfoListA" (ByRef ClassGuid As Guid, ByVal hwndParent As Integer) As Integer

    ' Function to create a DeviceInfoList which is either local or remote to the PC (No need to destroy the list)
    Public Declare Function SetupDiCreateDeviceInfoListEx Lib "setupapi.dll" Alias "SetupDiCreateDeviceInfoListExA" (ByRef ClassGuid As Guid, ByVal hwndParent As Integer, ByVal MachineName As String, ByVal Reserved As Integer) As Integer

    ' Function to destroy a DeviceInfoList
    Public Declare Function SetupDiDestroyDeviceInfoList Lib "setupapi.dll" (ByVal DeviceInfoSet As Integer) As Boolean

    '  Data Structures
    '  ---------------
    Public Structure SP_DEVINFO_DATA
        ''' <summary>
        ''' cbSize must be set to the structure size before the call, or SetupAPI rejects it.
        ''' </summary>
        Dim cbSize As Integer
        Dim ClassGuid As Guid
        Dim DevInstance As Integer
        Dim Reserved As Integer
    End Structure

    ''' <summary>
    ''' As with SP_DEVINFO_DATA, cbSize must be filled in before SetupDiEnumDeviceInterfaces is
    ''' called.
    ''' </summary>
    Public Structure SP_DEVICE_INTERFACE_DATA
        Dim cbSize As Integer
        Dim InterfaceGuid As Guid
        Dim Flag As Integer
        Dim Reserved As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
    Public Structure SP_DEVICE_INTERFACE_DETAIL_DATA
        Dim cbSize As Integer
        ''' <summary>
        ''' The path is held inline at a fixed 260 UTF-16 characters, as the wide-character detail
        ''' function writes it, so a longer device path does not fit.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=260)> _
        <VBFixedString(260)> _
        Dim DevicePath() As Char
    End Structure

    'Vista用
    Public Declare Function SetupDiClassGuidsFromName Lib "setupapi.dll" Alias "SetupDiClassGuidsFromNameA" (ByVal ClassN As String, ByRef guids As Guid, ByVal ClassNameSize As UInteger, ByRef ReqSize As UInteger) As Boolean

    'Vista用

    '  Function to return a list of devices
    '  ------------------------------------
    Public Declare Function SetupDiGetClassDevs Lib "setupapi.dll" Alias "SetupDiGetClassDevsW" (ByRef ClassGuid As Guid, ByVal Enumerator As IntPtr, ByVal hwndParent As IntPtr, ByVal Flags As UInteger) As IntPtr

    '  Function to return a list of devices from a remote or local computer.
    '  --------------------------------------------------------------------
    Public Declare Function SetupDiGetClassDevsEx Lib "setupapi.dll" Alias "SetupDiGetClassDevsExA" (ByRef ClassGuid As Guid, ByVal Enumerator As String, ByVal hwndParent As Integer, ByVal Flags As Integer, ByVal DeviceInfoSet As Integer, ByVal MachineName As String, ByVal Reserved As Integer) As Integer

    ' Function to get a Device Info element
    Public Declare Function SetupDiEnumDeviceInfo Lib "setupapi.dll" (ByVal DeviceInfoSet As Integer, ByVal MemberIndex As UInteger, ByRef DeviceInfoData As SP_DEVINFO_DATA) As Boolean

    ' Function to get a device interface element
    Public Declare Function SetupDiEnumDeviceInterfaces Lib "setupapi.dll" (ByVal DeviceInfoSet As Integer, ByRef DeviceInfoData As SP_DEVINFO_DATA, ByRef InterfaceClassGuid As Guid, ByVal MemberIndex As Integer, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA) As Boolean

    ' Function to get the details for a device interface
    Public Declare Function SetupDiGetDeviceInterfaceDetail Lib "setupapi.dll" Alias "SetupDiGetDeviceInterfaceDetailW" (ByVal DeviceInfoSet As IntPtr, ByRef DeviceInterfaceData As SP_DEVICE_INTERFACE_DATA, ByRef DeviceInterfaceDetailData As SP_DEVICE_INTERFACE_DETAIL_DATA, ByVal DeviceInterfaceDetailDataSize As Integer, ByRef RequiredSize As Integer, ByRef DeviceInfoData As SP_DEVINFO_DATA) As Boolean

    ''' <summary>
    ''' Declare passes a ByVal String as ANSI and copies the text back. The caller must pre-fill
    ''' it to PropertyBufferSize characters.
    ''' </summary>
    Public Declare Function SetupDiGetDeviceRegistryProperty Lib "setupapi.dll" Alias "SetupDiGetDeviceRegistryPropertyA" (ByVal DeviceInfoSet As Integer, ByRef DeviceInfoData As SP_DEVINFO_DATA, ByVal [Property] As DEVICEPROPERTYINDEX, ByRef PropertyRegDataType As REGPROPERTYTYPES, ByVal PropertyBuffer As String, ByVal PropertyBufferSize As Integer, ByRef RequiredSize As Integer) As Boolean

    Public Enum REGPROPERTYTYPES
        REG_SZ = 1
        REG_EXPAND_SZ = 2
        REG_BINARY = 3
        REG_DWORD = 4
        ''' <summary>
        ''' REG_DWORD and REG_DWORD_LITTLE_ENDIAN share the value 4, so converting 4 back to a
        ''' name yields only one of them.
        ''' </summary>
        REG_DWORD_LITTLE_ENDIAN = 4
        REG_DWORD_BIG_ENDIAN = 5
        REG_MULTI_SZ = 7
    End Enum

    Public Enum SetupErrors
        ERROR_INVALID_DATA = 13
        ''' <summary>
        ''' This error means the buffer was too small, and RequiredSize then holds the needed
        ''' size for a second call.
        ''' </summary>
        ERROR_INSUFFICIENT_BUFFER = 122
        ''' <summary>
        ''' An enumeration index past the last element ends with this error, which marks the
        ''' normal end of the loop.
        ''' </summary>
        ERROR_NO_MORE_ITEMS = 259
    End Enum

    '設定できるのは下記のみ・・・
    'SPDRP_DEVICEDESC or SPDRP_FRIENDLYNAME
    Public Enum DEVICEPROPERTYINDEX
        ''' <summary>
        ''' These values go straight to SetupAPI and must keep these numbers. Codes 3, 5 and 6
        ''' are not listed.
        ''' </summary>
        SPDRP_DEVICEDESC = &H0
        SPDRP_HARDWAREID = &H1
        SPDRP_COMPATIBLEIDS = &H2
        SPDRP_SERVICE = &H4
        SPDRP_CLASS = &H7
        SPDRP_CLASSGUID = &H8
        SPDRP_DRIVER = &H9
        SPDRP_CONFIGFLAGS = &HA
        SPDRP_MFG = &HB
        SPDRP_FRIENDLYNAME = &HC
        SPDRP_LOCATION_INFORMATION = &HD
        SPDRP_PHYSICAL_DEVICE_OBJECT_NAME = &HE
        SPDRP_CAPABILITIES = &HF
        SPDRP_UI_NUMBER = &H10
        SPDRP_UPPERFILTERS = &H11
        SPDRP_LOWERFILTERS = &H12
        SPDRP_BUSTYPEGUID = &H13
        SPDRP_LEGACYBUSTYPE = &H14
        SPDRP_BUSNUMBER = &H15
        SPDRP_ENUMERATOR_NAME = &H16
        SPDRP_SECURITY = &H17
        SPDRP_SECURITY_SDS = &H18
        SPDRP_DEVTYPE = &H19
        SPDRP_EXCLUSIVE = &H1A
        SPDRP_CHARACTERISTICS = &H1B
        SPDRP_ADDRESS = &H1C
    End Enum

    'Vista用
    Public Declare Function SetupDiGetDeviceInstanceId Lib "setupapi.dll" Alias "SetupDiGetDeviceInstanceIdA" (ByVal DeviceInfoSet As Integer, ByRef DeviceInfoData As SP_DEVINFO_DATA, ByVal DeviceInstanceID As String, ByVal DeviceInstanceIdSize As Integer, ByRef RequiredSize As Integer) As Boolean

    ''' <summary>
    ''' The flags combine with Or. DIGCF_PRESENT limits the list to devices connected now.
    ''' </summary>
    Public Const DIGCF_DEFAULT As Short = &H1
    Public Const DIGCF_PRESENT As Short = &H2
    Public Const DIGCF_ALLCLASSES As Short = &H4
    Public Const DIGCF_PROFILE As Short = &H8
    ''' <summary>
    ''' With this flag, ClassGuid is read as an interface class GUID, not a setup class GUID.
    ''' </summary>
    Public Const DIGCF_DEVICEINTERFACE As Short = &H10
    ''' <summary>
    ''' SetupDiGetClassDevs returns IntPtr, so compare its result against New
    ''' IntPtr(INVALID_HANDLE_VALUE).
    ''' </summary>
    Public Const INVALID_HANDLE_VALUE As Short = -1
    Public Const INTERFACE_DETAIL_SIZE As Short = 1024
    ''' <summary>
    ''' This text has no braces and must be parsed into a Guid value before it can be passed.
    ''' </summary>
    Public Const GUID_USB_PRINT_DEVICE As String = "28d78fad-5a12-11d1-ae5b-0000f803a8c2"

    Public Structure DeviceStructure
        Dim Result As Integer
        Dim List As Integer
        Dim [Class] As Guid
        Dim Flag As Integer
        Dim Machine As String
    End Structure

    ''' <summary>
    ''' Inside this module this structure hides System.Guid, so every Guid parameter above uses
    ''' this layout. That is 4 + 2 + 2 + 8 bytes, 16 in all.
    ''' </summary>
    Public Structure Guid
        Dim Data1 As Integer
        Dim Data2 As Short
        Dim Data3 As Short
        ''' <summary>
        ''' VBFixedArray(7) gives bounds 0 to 7, eight bytes, marshalled inline. The field stays
        ''' Nothing until the array is allocated.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> <VBFixedArray(7)> Dim Data4() As Byte
    End Structure

    Public Structure SP_DEVINFO_LIST_DETAIL_DATA
        Dim cbSize As Integer
        Dim Id As Guid
        Dim Handle As Integer
        Dim DevName As String
    End Structure

#End Region

End Module
