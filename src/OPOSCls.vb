' Holds one OPOS device's configuration in public fields and moves it between per-source readers,
' the registry and live USB device enumeration. Read fills the fields through the reader family
' picked by the device type's last letter, then calls Save(True), which writes them under a key
' named by mstrKeyName below the subkey that GetRegSubKey gives for mstrDeviceClass; Load reads
' that key back. Logical device names are values in the class subkey whose data is a key name, and
' RenameKey, Remove and the LDN methods keep them pointing at the right key. The counting and
' lookup functions find present devices through SetupAPI, WMI or the PBUTIL functions. Option
' Compare Text makes every =, Select Case and default InStr comparison here case-insensitive.
Option Compare Text

Imports System.Management

Friend Class OPOSCls
    ''' <summary>
    ''' Name of this device's registry key under the class subkey; Save and Load build the key path
    ''' from it, Save(True) may replace it with a free "_n" name, and logical device name values
    ''' hold it as their data.
    ''' </summary>
    Public mstrKeyName As String               '//KeyName
    Public mstrDeviceClass As String           '//DeviceClass
    Public mstrDeviceName As String            '//DeviceName
    Public mstrDeviceDesc As String            '//DeviceDesc
    ''' <summary>
    ''' Set by Read only for the "U" source, and by Load; Save writes it for every device.
    ''' </summary>
    Public mstrDriverClassGUID As String       '//DriverClassGUID
    Public mstrSOName As String                '//SOName
    Public mstrADKConfig As String             '//ADKConfig
    ''' <summary>
    ''' Set by Read only for the "N" source; Save and Load handle it only when mstrDeviceName is
    ''' "A8N", "A7N" or "StandardCashN".
    ''' </summary>
    Public mstrTcpIp As String                 '//TCP/IP
    Public mstrPort As String                  '//Port
    ''' <summary>
    ''' Vid and Pid are set by Read only for the "U" source; Save writes them, with
    ''' mstrSymbolicLink, only when mstrDeviceName ends in "U", while Load reads them for every
    ''' device.
    ''' </summary>
    Public mstrVid As String                   '//Vid
    Public mstrPid As String                   '//Pid
    ''' <summary>
    ''' No branch of Read sets this, so after Read it still holds the empty value from Clear; only
    ''' Load or a caller fills it.
    ''' </summary>
    Public mstrSymbolicLink As String          '//SymbolicLink
    Public mlngBaudrate As Integer             '//Baudrate
    Public mlngBitLength As Integer            '//BitLength
    Public mlngParity As Integer               '//Parity
    Public mlngStop As Integer                 '//Stop
    Public mlngXonXoff As Integer              '//XonXoff
    Public mlngHandShake As Integer            '//HandShake
    Public mlngInputBuf As Integer             '//InputBuf
    Public mlngOutputBuf As Integer            '//OutputBuf
    Public mlngTimeout As Integer              '//Timeout
    Public mlngPortShare As Integer            '//PortShare
    ''' <summary>
    ''' Each numeric setting from mlngBaudrate to mlngHandShake has a string partner here, and Read,
    ''' Save and Load always handle each pair together as two separate values.
    ''' </summary>
    Public mstrBaudrateSel As String           '//BaudrateSel
    Public mstrBitLengthSel As String          '//BitLengthSel
    Public mstrParitySel As String             '//ParitySel
    Public mstrStopSel As String               '//StopSel
    Public mstrXonXoffSel As String            '//XonXoffSel
    Public mstrHandShakeSel As String          '//HandShakeSel

    ''' <summary>
    ''' MSR-only settings: Read and Load fill them, and Save writes them, only when mstrDeviceClass
    ''' is "MSR"; Clear gives them the defaults "1", "0", "0" and "1".
    ''' </summary>
    Public mstrISO As String                   '//ISO
    Public mstrJISOne As String                '//JISOne
    Public mstrJISTwo As String                '//JISTwo
    Public mstrTransmitSentinels As String     '//TransmitSentinels

    ''' <summary>
    ''' LineDisplay-only settings, each reset to "1" by Clear; they are read and written only when
    ''' mstrDeviceClass is "LineDisplay".
    ''' </summary>
    Public mstrBrightness As String            '//Brightness
    Public mstrBlink As String                 '//Blink
    Public mstrInterCharWait As String         '//InterCharWait
    Public mstrReverse As String               '//Reverse
    Public mstrCharacterSet As String          '//CharacterSet
    ''' <summary>
    ''' The three sleep values are read by every source of Read and saved for every class.
    ''' </summary>
    Public mlngIdleSleep As Integer            '//IdleSleep
    Public mlngInputSleep As Integer           '//InputSleep
    Public mlngImageSleep As Integer                '//ImageSleep
    ''' <summary>
    ''' CashDrawer-only settings: every source of Read reads them, and Load and Save handle them,
    ''' only when mstrDeviceClass is "CashDrawer"; Clear sets them to 0.
    ''' </summary>
    Public mlngPulseOnTime As Integer          '//PulseOnTime
    Public mlngPulseOffTime As Integer         '//PulseOffTime
    Public mlngConnectorPinNo As Integer       '//ConnectorPinNo
    Public mlngOpenLevel As Integer            '//OpenLevel
    ''' <summary>
    ''' Not read from strFileName: Read fills both through ReadDescription and ReadVersion keyed by
    ''' the class it has just read.
    ''' </summary>
    Public mstrDescription As String           '//Description
    Public mstrVersion As String               '//Version

    ''' <summary>
    ''' Read and Load call this first and Remove calls it last, so no value from a previous device
    ''' survives. Strings become empty and numbers 0, except the MSR and LineDisplay fields, which
    ''' get non-empty defaults that stay in place whenever a Read branch does not read them.
    ''' </summary>
    Public Sub Clear()
        mstrKeyName = ""
        mstrDeviceClass = ""
        mstrDeviceName = ""
        mstrDeviceDesc = ""
        mstrDriverClassGUID = ""
        mstrSOName = ""
        mstrADKConfig = ""
        mstrTcpIp = ""
        mstrPort = ""
        mstrVid = ""
        mstrPid = ""
        mstrSymbolicLink = ""

        mlngBaudrate = 0
        mlngBitLength = 0
        mlngParity = 0
        mlngStop = 0
        mlngXonXoff = 0
        mlngHandShake = 0
        mlngInputBuf = 0
        mlngOutputBuf = 0
        mlngTimeout = 0
        mlngPortShare = 0
        mstrBaudrateSel = ""
        mstrBitLengthSel = ""
        mstrParitySel = ""
        mstrStopSel = ""
        mstrXonXoffSel = ""
        mstrHandShakeSel = ""

        mstrISO = "1"
        mstrJISOne = "0"
        mstrJISTwo = "0"
        mstrTransmitSentinels = "1"

        mstrBrightness = "1"
        mstrBlink = "1"
        mstrInterCharWait = "1"
        mstrReverse = "1"
        mstrCharacterSet = "1"

        mlngIdleSleep = 0
        mlngInputSleep = 0
        mlngImageSleep = 0
        mlngPulseOnTime = 0
        mlngPulseOffTime = 0

        mlngConnectorPinNo = 0
        mlngOpenLevel = 0
        mstrDescription = ""
        mstrVersion = ""
    End Sub

    ''' <summary>
    ''' Returns the device interface path of the Index-th present device, counting from 0 and only
    ''' over paths that carry one of four accepted ID strings. Returns Nothing when the device set
    ''' cannot be opened and "" when fewer than Index+1 devices match. Example: if members 0 and 3
    ''' match, Index 1 returns member 3's path.
    ''' </summary>
    Public Function GetDeviceID(ByVal Index As Integer) As String
        Dim hHandle As IntPtr
        Dim lngRet As Integer
        Dim lngErr As Integer
        Dim usbClassInfo As modUsbSetup.Guid 'GUID
        Dim deviceInfo As modUsbSetup.SP_DEVICE_INTERFACE_DATA
        Dim strDevicePath As String
        Dim lngDevicePathLen As Integer
        Dim sipDetailedData As modUsbSetup.SP_DEVICE_INTERFACE_DETAIL_DATA
        Dim spDevInfoData As modUsbSetup.SP_DEVINFO_DATA
        Dim lngMatchDeviceCount As Integer
        Dim lngMemberIndex As Integer
        Dim blnRet As Boolean
        Dim objBufferSize As Object

        ' Class GUID passed both to the set query and to each interface enumeration;
        ' NumberofDevices builds the same value byte for byte.
        With usbClassInfo
            .Data1 = &H28D78FAD
            .Data2 = &H5A12
            .Data3 = &H11D1
            .Data4 = New Byte(7) {}
            .Data4(0) = &HAE
            .Data4(1) = &H5B
            .Data4(2) = &H0
            .Data4(3) = &H0
            .Data4(4) = &HF8
            .Data4(5) = &H3
            .Data4(6) = &HA8
            .Data4(7) = &HC2
        End With

        'Step 1: Get device information set handle
        'for all devices of the PosUsb Class GUID
        'that are presently available on the system
        hHandle = modUsbSetup.SetupDiGetClassDevs(usbClassInfo, 0, 0, modUsbSetup.DIGCF_PRESENT Or modUsbSetup.DIGCF_DEVICEINTERFACE)
        ' Nothing here, against "" at the end, separates a failed query from an Index with no
        ' matching device.
        If hHandle = modUsbSetup.INVALID_HANDLE_VALUE Then
            Return Nothing
        End If

        lngMatchDeviceCount = 0
        lngMemberIndex = 0
        blnRet = True

        With spDevInfoData
            ReDim .ClassGuid.Data4(0 To 7)
        End With
        ReDim deviceInfo.InterfaceGuid.Data4(0 To 7)

        ' Loops while enumeration succeeds; lngMemberIndex advances only on success because a
        ' failed call ends the loop.
        Do While blnRet = True
            lngErr = 0

            With deviceInfo
                ' cbSize is reset to the managed Len of the structure before every enumeration
                ' call.
                .cbSize = Len(deviceInfo)
                'Step 2: Get a detailed information for
                'each device in the Information set.
                lngRet = modUsbSetup.SetupDiEnumDeviceInterfaces(hHandle, Nothing, usbClassInfo, lngMemberIndex, deviceInfo)
                blnRet = CBool(lngRet)
                If blnRet = False Then
                    ' ERROR_NO_MORE_ITEMS is the normal end of the list; only another error is shown.
                    If Err.LastDllError <> modUsbSetup.SetupErrors.ERROR_NO_MORE_ITEMS Then MsgBox(Err.LastDllError.ToString)
                Else
                    With sipDetailedData
                        ' First detail call passes no buffer, so lngDevicePathLen only receives
                        ' the size the full detail data needs.
                        lngRet = modUsbSetup.SetupDiGetDeviceInterfaceDetail(hHandle, deviceInfo, Nothing, .cbSize, lngDevicePathLen, Nothing)
                        ' The size is kept in objBufferSize because lngDevicePathLen is zeroed
                        ' next and then receives the second call's output.
                        objBufferSize = lngDevicePathLen
                        ' cbSize describes the structure header of the wide-character function, not
                        ' the buffer: 6 bytes, or 8 in a 64-bit process. The real buffer length goes
                        ' in objBufferSize.
                        .cbSize = IIf(IntPtr.Size = 8, 8, 6)
                        lngDevicePathLen = 0
                        lngRet = modUsbSetup.SetupDiGetDeviceInterfaceDetail(hHandle, deviceInfo, sipDetailedData, objBufferSize, lngDevicePathLen, Nothing)
                    End With

                    ' lngErr is reused here as the length before the first null character, and the
                    ' path is cut there.
                    lngErr = InStr(sipDetailedData.DevicePath, vbNullChar) - 1
                    strDevicePath = CStr(IIf(lngErr <> 0, Mid$(sipDetailedData.DevicePath, 1, lngErr), sipDetailedData.DevicePath))

                    'Only consider the POS Printer Devices
                    Select Case UCase$(Mid$(strDevicePath, 9, 17))
                        Case "VID_0483&PID_A036", "VID_0483&PID_A049", "VID_0483&PID_a319", "VID_067B&PID_2305"
                            ' Matches are counted in enumeration order, so Index 0 is the first
                            ' match; the list handle is freed before this early return.
                            If lngMatchDeviceCount = Index Then
                                modUsbSetup.SetupDiDestroyDeviceInfoList(hHandle)
                                Return strDevicePath
                            End If
                            lngMatchDeviceCount += 1
                    End Select

                    lngMemberIndex += 1
                End If
            End With
        Loop

        ' Reached when enumeration ended without reaching the Index-th match.
        modUsbSetup.SetupDiDestroyDeviceInfoList(hHandle)

        Return ""
    End Function

    ''' <summary>
    ''' Asks PBUTIL_GetDeviceID for the device ID at Index under the given driver class GUID string.
    ''' </summary>
    Public Function GetDeviceIDV3(ByVal DriverClassGUID As String, ByVal Index As Integer) As String
        Dim lngStrLen As Integer
        Dim strDeviceID As String

        ' Two-call pattern: the first call, with length 0 and an empty buffer, returns the length
        ' needed. The second call fills a space-padded string of that length.
        lngStrLen = modUsbSetup.PBUTIL_GetDeviceID(DriverClassGUID, Index, 0, "")
        strDeviceID = Space$(lngStrLen)
        modUsbSetup.PBUTIL_GetDeviceID(DriverClassGUID, Index, lngStrLen, strDeviceID)

        GetDeviceIDV3 = strDeviceID
    End Function

    ''' <summary>
    ''' Counts present devices of the same class GUID as GetDeviceID whose instance ID starts with
    ''' one of four accepted strings, walking device elements with SetupDiEnumDeviceInfo instead of
    ''' interfaces. Returns -1 if the device set cannot be opened and 0 when none match.
    ''' </summary>
    Public Function NumberofDevices() As Integer
        Dim hHandle As Long
        Dim lngErr As Integer
        Dim usbClassInfo As modUsbSetup.Guid
        Dim deviceInfo As modUsbSetup.SP_DEVINFO_DATA
        Dim lngMatchDeviceCount As Integer
        Dim lngMemberIndex As Integer
        Dim blnRet As Boolean

        With usbClassInfo
            .Data1 = &H28D78FAD 'be sure to modify this if your USB Device Class GUID is different
            .Data2 = &H5A12
            .Data3 = &H11D1
            ReDim .Data4(0 To 7)
            .Data4(0) = &HAE
            .Data4(1) = &H5B
            .Data4(2) = 0
            .Data4(3) = 0
            .Data4(4) = &HF8
            .Data4(5) = &H3
            .Data4(6) = &HA8
            .Data4(7) = &HC2
        End With

        hHandle = modUsbSetup.SetupDiGetClassDevs(usbClassInfo, vbNullString, 0, modUsbSetup.DIGCF_PRESENT Or modUsbSetup.DIGCF_DEVICEINTERFACE)
        ' -1 separates a failed query from a real count of 0.
        If hHandle = modUsbSetup.INVALID_HANDLE_VALUE Then
            Return -1
        End If

        With deviceInfo
            lngMatchDeviceCount = 0
            lngMemberIndex = 0
            blnRet = True

            ' cbSize is set once, before the loop; the same structure is reused for every member.
            .cbSize = Len(deviceInfo)

            'Count the devices which have this PosUsb Class GUID
            Do While blnRet = True
                ' A False result ends the loop after this pass; the index still advances once
                ' more, and the loop then stops.
                blnRet = modUsbSetup.SetupDiEnumDeviceInfo(hHandle, lngMemberIndex, deviceInfo)
                If blnRet Then
                    Dim strDeviceIDBuffer As String
                    Dim strDeviceID As String
                    Dim lngConfigFlags As Integer

                    ' 260-character space-filled buffer; a nonzero lngErr means the instance ID
                    ' was written into it.
                    strDeviceIDBuffer = Space$(260)
                    lngErr = modUsbSetup.SetupDiGetDeviceInstanceId(hHandle, deviceInfo, strDeviceIDBuffer, Len(strDeviceIDBuffer), lngConfigFlags)

                    If lngErr <> 0 Then
                        'Only consider the POS Printer Devices
                        strDeviceID = Left$(strDeviceIDBuffer, 21)
                        ' Left$ keeps 21 characters, exactly the length of "USB\VID_0483&PID_A036"
                        ' (4 for "USB\", 8 before the "&", 1 for it, 8 after), so only this prefix
                        ' is compared and the rest of the instance ID is ignored.
                        Select Case strDeviceID
                            Case "USB\VID_0483&PID_A036", "USB\VID_0483&PID_A049", "USB\VID_0483&PID_A319", "USB\VID_067B&PID_2305"
                                lngMatchDeviceCount = lngMatchDeviceCount + 1
                        End Select

                    End If

                End If
                lngMemberIndex = lngMemberIndex + 1
            Loop

        End With

        ' The result is set before the list is freed; the function then ends after the destroy
        ' call.
        NumberofDevices = lngMatchDeviceCount

        modUsbSetup.SetupDiDestroyDeviceInfoList(hHandle)

    End Function

    ''' <summary>
    ''' Counts through WMI instead of SetupAPI: each Win32_PnPEntity whose object path contains
    ''' "USB\\" and whose DeviceID contains one of four accepted strings adds one, with no class
    ''' GUID filter. Any exception ends the scan, and the count reached so far is returned (0 if it
    ''' failed before the first match).
    ''' </summary>
    Public Function NumberofDevicesV2() As Integer
        Dim objSearcher As ManagementObjectSearcher
        Dim strComp As String
        Dim strDevID As String
        Dim strUsb As String
        Dim i As Integer = 0
        Dim obj As ManagementObject

        Try
            ' The query returns every Plug and Play entity; all filtering happens in the loop.
            objSearcher = New ManagementObjectSearcher("SELECT * From Win32_PnPEntity")
            For Each obj In objSearcher.Get()
                strComp = CStr(obj.Item("Caption"))
                strDevID = CStr(obj.Item("DeviceID"))
                strUsb = obj.Path.ToString
                ' In a WMI object path the backslash inside the DeviceID key value appears
                ' doubled, so "USB\\" finds entities whose DeviceID contains "USB\".
                If InStr(strUsb, "USB\\", CompareMethod.Text) <> 0 Then
                    ' InStr with CompareMethod.Text is a case-insensitive substring test, so an ID
                    ' counts wherever it appears in DeviceID, not only at its start.
                    If InStr(strDevID, "USB\VID_0483&PID_A036", CompareMethod.Text) <> 0 Or InStr(strDevID, "USB\VID_0483&PID_A049", CompareMethod.Text) <> 0 _
                        Or InStr(strDevID, "USB\VID_0483&PID_A319", CompareMethod.Text) <> 0 Or InStr(strDevID, "USB\VID_067B&PID_2305", CompareMethod.Text) <> 0 Then
                        i += 1
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

        NumberofDevicesV2 = i

    End Function

    ''' <summary>
    ''' Delegates the count to PBUTIL_NumberofDevices for the given class GUID string.
    ''' </summary>
    Public Function NumberofDevicesV3(ByVal guid As String) As Integer
        NumberofDevicesV3 = modUsbSetup.PBUTIL_NumberofDevices(guid)
    End Function

    ''' <summary>
    ''' Replaces this object's contents with the definition read through strFileName, then stores it
    ''' as a new registry key. The key is named after the device, and Save(True) takes the first
    ''' free name, so mstrKeyName may carry a "_2"-style suffix afterwards.
    ''' </summary>
    Public Sub Read(ByVal strFileName As String, ByVal strDeviceType As String)
        '//OPOS項目をクリア
        Clear()

        ' Takes the last character of strDeviceType as the source type. For example, "xxxU" gives
        ' "U", and an empty strDeviceType matches no source.
        Select Case Right$(strDeviceType, 1)
            Case "S"
                '//デバイス(S)読込
                mstrKeyName = ReadDeviceNameS(strFileName)
                mstrDeviceClass = ReadDeviceClassS(strFileName)
                ' mstrKeyName got this same value just above, so the new key is named after the
                ' device.
                mstrDeviceName = ReadDeviceNameS(strFileName)
                mstrDeviceDesc = ReadDeviceDescS(strFileName)
                mstrSOName = ReadSONameS(strFileName)
                mstrADKConfig = ReadADKConfigS(strFileName)
                mstrPort = ReadPortS(strFileName)
                mlngBaudrate = ReadBaudrateS(strFileName)
                mlngBitLength = ReadBitLengthS(strFileName)
                mlngParity = ReadParityS(strFileName)
                mlngStop = ReadStopS(strFileName)
                mlngXonXoff = ReadXonXoffS(strFileName)
                mlngHandShake = ReadHandShakeS(strFileName)
                mlngInputBuf = ReadInputBufS(strFileName)
                mlngOutputBuf = ReadOutputBufS(strFileName)
                mlngTimeout = ReadTimeoutS(strFileName)
                mlngPortShare = ReadPortShareS(strFileName)

                mstrBaudrateSel = ReadBaudrateSelS(strFileName)
                mstrBitLengthSel = ReadBitLengthSelS(strFileName)
                mstrParitySel = ReadParitySelS(strFileName)
                mstrStopSel = ReadStopSelS(strFileName)
                mstrXonXoffSel = ReadXonXoffSelS(strFileName)
                mstrHandShakeSel = ReadHandShakeSelS(strFileName)

                mlngIdleSleep = ReadIdleSleepS(strFileName)
                mlngInputSleep = ReadInputSleepS(strFileName)
                mlngImageSleep = ReadImageSleepS(strFileName)

                ' Class-specific values need mstrDeviceClass read first, and only the three
                ' classes that Save also writes get extra reads; other classes keep the Clear
                ' values.
                Select Case mstrDeviceClass
                    Case "CashDrawer"
                        '//Source:S
                        mlngOpenLevel = ReadOpenLevelS(strFileName)
                        mlngConnectorPinNo = ReadConnectorPinNoS(strFileName)
                        mlngPulseOnTime = ReadPulseOnTimeS(strFileName)
                        mlngPulseOffTime = ReadPulseOffTimeS(strFileName)
                    Case "MSR"
                        '//Source:S
                        mstrISO = ReadISOS(strFileName)
                        mstrJISOne = ReadJISOneS(strFileName)
                        mstrJISTwo = ReadJISTwoS(strFileName)
                        mstrTransmitSentinels = ReadTransmitSentinelsS(strFileName)
                    Case "LineDisplay"
                        '//Source:S
                        mstrBrightness = ReadBrightnessS(strFileName)
                        mstrBlink = ReadBlinkS(strFileName)
                        mstrInterCharWait = ReadInterCharWaitS(strFileName)
                        mstrReverse = ReadReverseS(strFileName)
                        mstrCharacterSet = ReadCharacterSetS(strFileName)
                End Select

                ' Description and version come from the class, not from strFileName, so these
                ' calls must follow the class read.
                mstrDescription = ReadDescription(mstrDeviceClass)
                mstrVersion = ReadVersion(mstrDeviceClass)

            ' Reads the same values in the same order as the "S" branch, through the P readers.
            Case "P"
                '//デバイス(P)読込
                mstrKeyName = ReadDeviceNameP(strFileName)
                mstrDeviceClass = ReadDeviceClassP(strFileName)
                mstrDeviceName = ReadDeviceNameP(strFileName)
                mstrDeviceDesc = ReadDeviceDescP(strFileName)
                mstrSOName = ReadSONameP(strFileName)
                mstrADKConfig = ReadADKConfigP(strFileName)
                mstrPort = ReadPortP(strFileName)
                mlngBaudrate = ReadBaudrateP(strFileName)
                mlngBitLength = ReadBitLengthP(strFileName)
                mlngParity = ReadParityP(strFileName)
                mlngStop = ReadStopP(strFileName)
                mlngXonXoff = ReadXonXoffP(strFileName)
                mlngHandShake = ReadHandShakeP(strFileName)
                mlngInputBuf = ReadInputBufP(strFileName)
                mlngOutputBuf = ReadOutputBufP(strFileName)
                mlngTimeout = ReadTimeoutP(strFileName)
                mlngPortShare = ReadPortShareP(strFileName)

                mstrBaudrateSel = ReadBaudrateSelP(strFileName)
                mstrBitLengthSel = ReadBitLengthSelP(strFileName)
                mstrParitySel = ReadParitySelP(strFileName)
                mstrStopSel = ReadStopSelP(strFileName)
                mstrXonXoffSel = ReadXonXoffSelP(strFileName)
                mstrHandShakeSel = ReadHandShakeSelP(strFileName)

                mlngIdleSleep = ReadIdleSleepP(strFileName)
                mlngInputSleep = ReadInputSleepP(strFileName)
                mlngImageSleep = ReadImageSleepP(strFileName)

                Select Case mstrDeviceClass
                    Case "CashDrawer"
                        '//Source:P
                        mlngOpenLevel = ReadOpenLevelP(strFileName)
                        mlngConnectorPinNo = ReadConnectorPinNoP(strFileName)
                        mlngPulseOnTime = ReadPulseOnTimeP(strFileName)
                        mlngPulseOffTime = ReadPulseOffTimeP(strFileName)
                    Case "MSR"
                        '//Source:P
                        mstrISO = ReadISOP(strFileName)
                        mstrJISOne = ReadJISOneP(strFileName)
                        mstrJISTwo = ReadJISTwoP(strFileName)
                        mstrTransmitSentinels = ReadTransmitSentinelsP(strFileName)
                    Case "LineDisplay"
                        '//Source:P
                        mstrBrightness = ReadBrightnessP(strFileName)
                        mstrBlink = ReadBlinkP(strFileName)
                        mstrInterCharWait = ReadInterCharWaitP(strFileName)
                        mstrReverse = ReadReverseP(strFileName)
                        mstrCharacterSet = ReadCharacterSetP(strFileName)
                End Select

                mstrDescription = ReadDescription(mstrDeviceClass)
                mstrVersion = ReadVersion(mstrDeviceClass)

            ' Besides the common values, this branch reads the driver class GUID, Vid and Pid;
            ' Save writes Vid and Pid only if the device name read here ends in "U".
            Case "U"
                '//デバイス(U)読込
                mstrKeyName = ReadDeviceNameU(strFileName)
                mstrDeviceClass = ReadDeviceClassU(strFileName)
                mstrDeviceName = ReadDeviceNameU(strFileName)
                mstrDeviceDesc = ReadDeviceDescU(strFileName)
                mstrDriverClassGUID = ReadDriverClassGUIDU(strFileName)
                mstrSOName = ReadSONameU(strFileName)
                mstrADKConfig = ReadADKConfigU(strFileName)
                mstrPort = ReadPortU(strFileName)
                mstrVid = ReadVidU(strFileName)
                mstrPid = ReadPidU(strFileName)
                mlngBaudrate = ReadBaudrateU(strFileName)
                mlngBitLength = ReadBitLengthU(strFileName)
                mlngParity = ReadParityU(strFileName)
                mlngStop = ReadStopU(strFileName)
                mlngXonXoff = ReadXonXoffU(strFileName)
                mlngHandShake = ReadHandShakeU(strFileName)
                mlngInputBuf = ReadInputBufU(strFileName)
                mlngOutputBuf = ReadOutputBufU(strFileName)
                mlngTimeout = ReadTimeoutU(strFileName)
                mlngPortShare = ReadPortShareU(strFileName)

                mstrBaudrateSel = ReadBaudrateSelU(strFileName)
                mstrBitLengthSel = ReadBitLengthSelU(strFileName)
                mstrParitySel = ReadParitySelU(strFileName)
                mstrStopSel = ReadStopSelU(strFileName)
                mstrXonXoffSel = ReadXonXoffSelU(strFileName)
                mstrHandShakeSel = ReadHandShakeSelU(strFileName)

                mlngIdleSleep = ReadIdleSleepU(strFileName)
                mlngInputSleep = ReadInputSleepU(strFileName)
                mlngImageSleep = ReadImageSleepU(strFileName)

                Select Case mstrDeviceClass
                    Case "CashDrawer"
                        '//Source:U
                        mlngOpenLevel = ReadOpenLevelU(strFileName)
                        mlngConnectorPinNo = ReadConnectorPinNoU(strFileName)
                        mlngPulseOnTime = ReadPulseOnTimeU(strFileName)
                        mlngPulseOffTime = ReadPulseOffTimeU(strFileName)
                    Case "MSR"
                        '//Source:U
                        mstrISO = ReadISOU(strFileName)
                        mstrJISOne = ReadJISOneU(strFileName)
                        mstrJISTwo = ReadJISTwoU(strFileName)
                        mstrTransmitSentinels = ReadTransmitSentinelsU(strFileName)
                    Case "LineDisplay"
                        '//Source:U
                        mstrBrightness = ReadBrightnessU(strFileName)
                        mstrBlink = ReadBlinkU(strFileName)
                        mstrInterCharWait = ReadInterCharWaitU(strFileName)
                        mstrReverse = ReadReverseU(strFileName)
                        mstrCharacterSet = ReadCharacterSetU(strFileName)
                End Select

                mstrDescription = ReadDescription(mstrDeviceClass)
                mstrVersion = ReadVersion(mstrDeviceClass)

            ' Besides the common values, this branch reads mstrTcpIp, which Save keeps only for
            ' the three device names it tests.
            Case "N"
                '//デバイス(N)読込
                mstrKeyName = ReadDeviceNameN(strFileName)
                mstrDeviceClass = ReadDeviceClassN(strFileName)
                mstrDeviceName = ReadDeviceNameN(strFileName)
                mstrDeviceDesc = ReadDeviceDescN(strFileName)
                mstrSOName = ReadSONameN(strFileName)
                mstrADKConfig = ReadADKConfigN(strFileName)
                mstrTcpIp = ReadTcpIpN(strFileName)
                mstrPort = ReadPortN(strFileName)
                mlngBaudrate = ReadBaudrateN(strFileName)
                mlngBitLength = ReadBitLengthN(strFileName)
                mlngParity = ReadParityN(strFileName)
                mlngStop = ReadStopN(strFileName)
                mlngXonXoff = ReadXonXoffN(strFileName)
                mlngHandShake = ReadHandShakeN(strFileName)
                mlngInputBuf = ReadInputBufN(strFileName)
                mlngOutputBuf = ReadOutputBufN(strFileName)
                mlngTimeout = ReadTimeoutN(strFileName)
                mlngPortShare = ReadPortShareN(strFileName)

                mstrBaudrateSel = ReadBaudrateSelN(strFileName)
                mstrBitLengthSel = ReadBitLengthSelN(strFileName)
                mstrParitySel = ReadParitySelN(strFileName)
                mstrStopSel = ReadStopSelN(strFileName)
                mstrXonXoffSel = ReadXonXoffSelN(strFileName)
                mstrHandShakeSel = ReadHandShakeSelN(strFileName)

                mlngIdleSleep = ReadIdleSleepN(strFileName)
                mlngInputSleep = ReadInputSleepN(strFileName)
                mlngImageSleep = ReadImageSleepN(strFileName)

                Select Case mstrDeviceClass
                    Case "CashDrawer"
                        '//Source:N
                        mlngOpenLevel = ReadOpenLevelN(strFileName)
                        mlngConnectorPinNo = ReadConnectorPinNoN(strFileName)
                        mlngPulseOnTime = ReadPulseOnTimeN(strFileName)
                        mlngPulseOffTime = ReadPulseOffTimeN(strFileName)
                    Case "MSR"
                        '//Source:N
                        mstrISO = ReadISON(strFileName)
                        mstrJISOne = ReadJISOneN(strFileName)
                        mstrJISTwo = ReadJISTwoN(strFileName)
                        mstrTransmitSentinels = ReadTransmitSentinelsN(strFileName)
                    Case "LineDisplay"
                        '//Source:N
                        mstrBrightness = ReadBrightnessN(strFileName)
                        mstrBlink = ReadBlinkN(strFileName)
                        mstrInterCharWait = ReadInterCharWaitN(strFileName)
                        mstrReverse = ReadReverseN(strFileName)
                        mstrCharacterSet = ReadCharacterSetN(strFileName)
                End Select

                mstrDescription = ReadDescription(mstrDeviceClass)
                mstrVersion = ReadVersion(mstrDeviceClass)

            ' This branch has no MSR or LineDisplay reads, so such a device read from it is saved
            ' with the Clear defaults for those values.
            Case "G"
                '//デバイス(G)読込
                mstrKeyName = ReadDeviceNameG(strFileName)
                mstrDeviceClass = ReadDeviceClassG(strFileName)
                mstrDeviceName = ReadDeviceNameG(strFileName)
                mstrDeviceDesc = ReadDeviceDescG(strFileName)
                mstrSOName = ReadSONameG(strFileName)
                mstrADKConfig = ReadADKConfigG(strFileName)
                mstrPort = ReadPortG(strFileName)
                mlngBaudrate = ReadBaudrateG(strFileName)
                mlngBitLength = ReadBitLengthG(strFileName)
                mlngParity = ReadParityG(strFileName)
                mlngStop = ReadStopG(strFileName)
                mlngXonXoff = ReadXonXoffG(strFileName)
                mlngHandShake = ReadHandShakeG(strFileName)
                mlngInputBuf = ReadInputBufG(strFileName)
                mlngOutputBuf = ReadOutputBufG(strFileName)
                mlngTimeout = ReadTimeoutG(strFileName)
                mlngPortShare = ReadPortShareG(strFileName)

                mstrBaudrateSel = ReadBaudrateSelG(strFileName)
                mstrBitLengthSel = ReadBitLengthSelG(strFileName)
                mstrParitySel = ReadParitySelG(strFileName)
                mstrStopSel = ReadStopSelG(strFileName)
                mstrXonXoffSel = ReadXonXoffSelG(strFileName)
                mstrHandShakeSel = ReadHandShakeSelG(strFileName)

                mlngIdleSleep = ReadIdleSleepG(strFileName)
                mlngInputSleep = ReadInputSleepG(strFileName)
                mlngImageSleep = ReadImageSleepG(strFileName)

                Select Case mstrDeviceClass
                    Case "CashDrawer"
                        '//Source:G
                        mlngOpenLevel = ReadOpenLevelG(strFileName)
                        mlngConnectorPinNo = ReadConnectorPinNoG(strFileName)
                        mlngPulseOnTime = ReadPulseOnTimeG(strFileName)
                        mlngPulseOffTime = ReadPulseOffTimeG(strFileName)
                End Select

                mstrDescription = ReadDescription(mstrDeviceClass)
                mstrVersion = ReadVersion(mstrDeviceClass)

        End Select

        '//保存
        Save(True)

    End Sub

    ''' <summary>
    ''' Renames this device's key to strKeyName, or its first free "_n" form, and repoints every
    ''' logical device name that named the old key. The old key is deleted and rebuilt from the
    ''' fields, so a value under it that this class does not hold is not carried over. Example:
    ''' renaming "Dev" to "Dev" while key "Dev" exists turns the new name into "Dev_2", repoints its
    ''' logical names, deletes "Dev" and saves "Dev_2".
    ''' </summary>
    Public Sub RenameKey(ByVal strKeyName As String)
        Dim strSubKey As String
        Dim strEnvNames() As String
        Dim strEnvValues() As String
        Dim intCount As Short
        Dim intCnt As Integer
        Dim strKeyTemp As String

        '//サブキーを取得
        strSubKey = GetRegSubKey(mstrDeviceClass)
        ' Without a class subkey there is no key to rename.
        If strSubKey = "" Then Exit Sub
        ' A name already taken becomes its first free "_n" name here, so that the logical device
        ' names below and the key that Save writes get the same name.
        Call GetSubKeyName(mstrDeviceClass, strKeyName, True)

        '*** LogicalDeviceNameの書き換え ***
        '//レジストリ値を全て取得
        Call GetLDN(strEnvNames, strEnvValues, intCount)
        ' intCount starts at 0, so the loop is skipped when GetLDN finds no class subkey and
        ' returns without setting it.
        If intCount > 0 Then
            For intCnt = 0 To intCount - 1
                ' Value names are logical device names and their data is a key name; only values
                ' naming the old key are rewritten, each under its own name.
                If strEnvValues(intCnt) = mstrKeyName Then
                    '' Del
                    Call DeleteRegValue(HKEY_LOCAL_MACHINE, strSubKey, strEnvNames(intCnt))
                    '//Set-Rename
                    Call SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKey, strEnvNames(intCnt), strKeyName)
                End If
            Next
        End If

        '//"DeviceClass"が同じ“サブキー名＋現在のKeyName”が存在するとき削除
        strKeyTemp = GetSubKeyName(mstrDeviceClass, mstrKeyName, False)
        ' The old key path is built with blnIsNew False, which only joins names and tests nothing,
        ' so existence is checked here.
        If ExistKeyName(strKeyTemp) Then
            DeleteKeyName(strKeyTemp)
        End If

        '//KeyName保存
        mstrKeyName = strKeyName

        ' strKeyName is already free, so Save(True) writes the key under that name.
        Call Save(True)

    End Sub


    ''' <summary>
    ''' Builds the registry path "classSubKey\KeyName", or "" when the class has no subkey. For a
    ''' new key it tries strKeyName, then strKeyName_2, _3 and on until ExistKeyName is False,
    ''' writing the chosen name back through ByRef strKeyName; otherwise it joins the names
    ''' unchecked. The subkey comes from mstrDeviceClass, not the strDeviceClass argument; every
    ''' caller in this class passes mstrDeviceClass.
    ''' </summary>
    Private Function GetSubKeyName(ByVal strDeviceClass As String, ByRef strKeyName As String, ByVal blnIsNew As Boolean) As String
        Dim strSubKey As String
        Dim strTempKey As String
        Dim strTempKeyName As String
        Dim intCount As Integer

        '//サブキーを取得
        strSubKey = GetRegSubKey(mstrDeviceClass)
        If strSubKey = "" Then
            GetSubKeyName = ""
            Exit Function
        End If

        If blnIsNew Then
            '//“KeyName”が存在しないときは
            strTempKeyName = strKeyName
            strTempKey = strSubKey & "\" & strTempKeyName

            '//“サブキー名＋KeyName”が存在している
            intCount = 2
            ' Example: with "Dev" and "Dev_2" both present, the loop tries Dev_2 (intCount becomes
            ' 3), then Dev_3 (intCount 4), finds it free and returns "...\Dev_3" with strKeyName
            ' set to "Dev_3".
            Do While ExistKeyName(strTempKey) = True

                strTempKeyName = strKeyName & "_" & CStr(intCount)
                strTempKey = strSubKey & "\" & strTempKeyName

                intCount = intCount + 1

            Loop
            strKeyName = strTempKeyName
            GetSubKeyName = strTempKey
        Else
            '//上書きの時、存在する“サブキー名＋KeyName”を取得
            GetSubKeyName = strSubKey & "\" & strKeyName
        End If

    End Function

    ''' <summary>
    ''' Writes every field to the key for mstrKeyName. With blnIsNew True, mstrKeyName is passed
    ''' ByRef to GetSubKeyName and may be replaced by a free "_n" name first; with False, values go
    ''' under the current name. The key name and class are not stored as values: they form the key
    ''' path itself.
    ''' </summary>
    Public Sub Save(ByVal blnIsNew As Boolean)
        Dim strSubKeyName As String

        strSubKeyName = GetSubKeyName(mstrDeviceClass, mstrKeyName, blnIsNew)

        '//OPOS項目のレジストリに書き込み
        '//Source:Common
        SetSOName(strSubKeyName, mstrSOName)                     '//SOName
        SetADKConfig(strSubKeyName, mstrADKConfig)               '//ADKConfig
        SetBaudrate(strSubKeyName, mlngBaudrate)                 '//Baudrate
        SetBaudrateSel(strSubKeyName, mstrBaudrateSel)           '//Baudrate
        SetBitLength(strSubKeyName, mlngBitLength)               '//BitLength
        SetBitLengthSel(strSubKeyName, mstrBitLengthSel)         '//BitLength
        SetDescription(strSubKeyName, mstrDescription)           '//Description
        SetDeviceDesc(strSubKeyName, mstrDeviceDesc)             '//DeviceDesc
        SetDriverClassGUID(strSubKeyName, mstrDriverClassGUID)   '//DriverClassGUID
        SetDeviceName(strSubKeyName, mstrDeviceName)             '//DeviceName
        SetHandShake(strSubKeyName, mlngHandShake)               '//HandShake
        SetHandShakeSel(strSubKeyName, mstrHandShakeSel)         '//HandShake
        SetIdleSleep(strSubKeyName, mlngIdleSleep)               '//IdleSleep
        SetInputBuf(strSubKeyName, mlngInputBuf)                 '//InputBuf
        SetImageSleep(strSubKeyName, mlngImageSleep)                 '//ImageSleep
        SetInputSleep(strSubKeyName, mlngInputSleep)             '//InputSleep
        SetOutputBuf(strSubKeyName, mlngOutputBuf)               '//OutputBuf
        SetParity(strSubKeyName, mlngParity)                     '//Parity
        SetParitySel(strSubKeyName, mstrParitySel)               '//Parity
        SetPort(strSubKeyName, mstrPort)                         '//Port

        '//U対応
        If Right$(mstrDeviceName, 1) = "U" Then
            SetVid(strSubKeyName, mstrVid)                       '//Vid
            SetPid(strSubKeyName, mstrPid)                       '//Pid
            SetSymbolicLink(strSubKeyName, mstrSymbolicLink)
        ElseIf mstrDeviceName = "A8N" Or mstrDeviceName = "A7N" Or mstrDeviceName = "StandardCashN" Then
            '//N対応
            SetTcpIp(strSubKeyName, mstrTcpIp)                   '//TCP/IP
        End If

        SetPortShare(strSubKeyName, mlngPortShare)               '//PortShare
        SetStop(strSubKeyName, mlngStop)                         '//Stop
        SetStopSel(strSubKeyName, mstrStopSel)                   '//Stop
        SetTimeout(strSubKeyName, mlngTimeout)                   '//Timeout
        SetVersion(strSubKeyName, mstrVersion)
        SetXonXoff(strSubKeyName, mlngXonXoff)                   '//XonXoff
        SetXonXoffSel(strSubKeyName, mstrXonXoffSel)             '//XonXoff

        ' Only these three classes have extra values; any other class writes just the common set
        ' above.
        Select Case mstrDeviceClass
            Case "CashDrawer"
                '//Source:CashDrawer
                SetOpenLevel(strSubKeyName, mlngOpenLevel)           '//OpenLevel
                SetConnectorPinNo(strSubKeyName, mlngConnectorPinNo) '//ConnectorPinNo
                SetPulseOnTime(strSubKeyName, mlngPulseOnTime)       '//PulseOnTime
                SetPulseOffTime(strSubKeyName, mlngPulseOffTime)     '//PulseOffTime
            Case "MSR"
                '//Source:MSR
                SetISO(strSubKeyName, mstrISO)                   '//ISO
                SetJISOne(strSubKeyName, mstrJISOne)             '//JISOne
                SetJISTwo(strSubKeyName, mstrJISTwo)         '//JISTwo
                SetTransmitSentinels(strSubKeyName, mstrTransmitSentinels)   '//TransmitSentinels
            Case "LineDisplay"
                '//Source:LineDisplay
                SetBrightness(strSubKeyName, mstrBrightness)          '//Brightness
                SetBlink(strSubKeyName, mstrBlink)            '//Blink
                SetInterCharWait(strSubKeyName, mstrInterCharWait)     '//InterCharWait
                SetReverse(strSubKeyName, mstrReverse)     '//Reverse
                SetCharacterSet(strSubKeyName, mstrCharacterSet)        '//CharacterSet
        End Select

    End Sub

    ''' <summary>
    ''' Fills the fields from the existing key strKeyName under the subkey for strDeviceClass. The
    ''' path is built with blnIsNew False, so strKeyName is used exactly as given and nothing checks
    ''' that the key exists.
    ''' </summary>
    Public Sub Load(ByVal strDeviceClass As String, ByVal strKeyName As String)
        Dim strSubKeyName As String

        '//OPOS項目をクリア
        Clear()

        ' Both fields must be set before GetSubKeyName, which takes the subkey from
        ' mstrDeviceClass.
        mstrDeviceClass = strDeviceClass
        mstrKeyName = strKeyName

        '//サブキーの取得
        strSubKeyName = GetSubKeyName(mstrDeviceClass, mstrKeyName, False)

        '//OPOS項目のレジストリから読み込み
        '//Source:Common
        mstrSOName = GetSOName(strSubKeyName)                   '//SOName
        mstrADKConfig = GetADKConfig(strSubKeyName)             '//ADKConfig
        mlngBaudrate = GetBaudrate(strSubKeyName)               '//Baudrate
        mstrBaudrateSel = GetBaudrateSel(strSubKeyName)          '//Baudrate
        mlngBitLength = GetBitLength(strSubKeyName)             '//BitLength
        mstrBitLengthSel = GetBitLengthSel(strSubKeyName)           '//BitLength
        mstrDescription = GetDescription(strSubKeyName)         '//Description
        mstrDeviceDesc = GetDeviceDesc(strSubKeyName)       '//DeviceDesc
        mstrDriverClassGUID = GetDriverClassGUID(strSubKeyName)   '//DriverClassGUID
        mstrDeviceName = GetDeviceName(strSubKeyName)     '//DeviceName
        mlngHandShake = GetHandShake(strSubKeyName)             '//HandShake
        mstrHandShakeSel = GetHandShakeSel(strSubKeyName)        '//HandShake
        mlngIdleSleep = GetIdleSleep(strSubKeyName)             '//IdleSleep
        mlngInputBuf = GetInputBuf(strSubKeyName)               '//InputBuf
        mlngInputSleep = GetInputSleep(strSubKeyName)           '//InputSleep
        mlngImageSleep = GetImageSleep(strSubKeyName)           '//ImageSleep
        mlngOutputBuf = GetOutputBuf(strSubKeyName)             '//OutputBuf
        mlngParity = GetParity(strSubKeyName)                   '//Parity
        mstrParitySel = GetParitySel(strSubKeyName)   '//ParitySel
        mstrPort = GetPort(strSubKeyName)                       '//Port

        ' Unlike Save, which writes them only for names ending in "U", Vid, Pid and SymbolicLink
        ' are read for every device.
        mstrVid = GetVid(strSubKeyName)                         '//Vid
        mstrPid = GetPid(strSubKeyName)                         '//Pid
        mstrSymbolicLink = GetSymbolicLink(strSubKeyName)

        mlngPortShare = GetPortShare(strSubKeyName)             '//PortShare
        mlngStop = GetStop(strSubKeyName)                       '//Stop
        mstrStopSel = GetStopSel(strSubKeyName)   '//StopSel
        mlngTimeout = GetTimeout(strSubKeyName)                 '//Timeout
        mstrVersion = GetVersion(strSubKeyName)
        mlngXonXoff = GetXonXoff(strSubKeyName)                 '//XonXoff
        mstrXonXoffSel = GetXonXoffSel(strSubKeyName)   '//XonXoffSel

        ' TcpIp is loaded only for the same three names that Save writes it for.
        If mstrDeviceName = "A8N" Or mstrDeviceName = "A7N" Or mstrDeviceName = "StandardCashN" Then
            '//N対応
            mstrTcpIp = GetTcpIp(strSubKeyName)                 '//TCP/IP
        End If

        Select Case mstrDeviceClass
            Case "CashDrawer"
                '//Source:CashDrawer
                mlngOpenLevel = GetOpenLevel(strSubKeyName)         '//OpenLevel
                mlngConnectorPinNo = GetConnectorPinNo(strSubKeyName)   '//ConnectorPinNo
                mlngPulseOnTime = GetPulseOnTime(strSubKeyName)     '//PulseOnTime
                mlngPulseOffTime = GetPulseOffTime(strSubKeyName)   '//PulseOffTime
            Case "MSR"
                '//Source:MSR
                mstrISO = GetISO(strSubKeyName)                 '//ISO
                mstrJISOne = GetJISOne(strSubKeyName)       '//JISOne
                mstrJISTwo = GetJISTwo(strSubKeyName)           '//JISTwo
                mstrTransmitSentinels = GetTransmitSentinels(strSubKeyName) '//TransmitSentinels
            Case "LineDisplay"
                '//Source:LineDisplay
                mstrBrightness = GetBrightness(strSubKeyName)   '//Brightness
                mstrBlink = GetBlink(strSubKeyName)             '//Blink
                mstrInterCharWait = GetInterCharWait(strSubKeyName) '//InterCharWait
                mstrReverse = GetReverse(strSubKeyName)  '//Reverse
                mstrCharacterSet = GetCharacterSet(strSubKeyName)   '//CharacterSet
        End Select

    End Sub

    ''' <summary>
    ''' Adds a logical device name: a value named strLDN under the class subkey whose data is
    ''' mstrKeyName, so the name resolves to this device's key. mstrDeviceClass and mstrKeyName must
    ''' already be set, for example by Load; returns False only when the class has no subkey.
    ''' </summary>
    Public Function AddLDN(ByVal strLDN As String) As Boolean
        Dim strSubKey As String

        '//サブキーを取得
        strSubKey = GetRegSubKey(mstrDeviceClass)
        If strSubKey = "" Then
            AddLDN = False
            Exit Function
        End If

        '//レジストリ値をローカルマシンに書き込み
        Call SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKey, strLDN, mstrKeyName)

        AddLDN = True
    End Function

    ''' <summary>
    ''' Deletes the logical device name strLDN from the class subkey, whichever key it named.
    ''' </summary>
    Public Sub RemoveLDN(ByVal strLDN As String)
        Dim strSubKey As String

        strSubKey = GetRegSubKey(mstrDeviceClass)
        If strSubKey = "" Then Exit Sub

        DeleteRegValue(HKEY_LOCAL_MACHINE, strSubKey, strLDN)

    End Sub

    ''' <summary>
    ''' Deletes strCurrent and writes strNew with mstrKeyName as its data, so the new name points at
    ''' this object's key even if strCurrent named another. Example: renaming "A" to "B" leaves only
    ''' "B" with data mstrKeyName.
    ''' </summary>
    Public Function RenameLDN(ByVal strCurrent As String, ByVal strNew As String) As Boolean
        Dim strSubKey As String

        strSubKey = GetRegSubKey(mstrDeviceClass)
        If strSubKey = "" Then
            RenameLDN = False
            Exit Function
        End If

        'Del-Rename
        Call DeleteRegValue(HKEY_LOCAL_MACHINE, strSubKey, strCurrent)

        Call SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKey, strNew, mstrKeyName)

        RenameLDN = True
    End Function

    ''' <summary>
    ''' Enumerates every value of the class subkey: names into strEnvNames, data into strEnvValues
    ''' and their number into intCount. With no class subkey it returns without touching any
    ''' argument, so callers must start intCount at 0.
    ''' </summary>
    Public Sub GetLDN(ByRef strEnvNames() As String, ByRef strEnvValues() As String, ByRef intCount As Short)
        Dim strSubKey As String

        strSubKey = GetRegSubKey(mstrDeviceClass)

        If strSubKey = "" Then Exit Sub
        Call GetRegEnumValueV2(HKEY_LOCAL_MACHINE, strSubKey, strEnvNames, strEnvValues, intCount)
    End Sub

    ''' <summary>
    ''' Deletes this device: first each logical device name whose data is mstrKeyName, then its key,
    ''' then the fields. Clear must come last because both lookups use mstrKeyName and
    ''' mstrDeviceClass, which it empties.
    ''' </summary>
    Public Sub Remove()
        Dim strSubKey As String
        Dim strEnvNames() As String
        Dim strEnvValues() As String
        Dim intCount As Short
        Dim intCnt As Integer
        Dim strKeyTemp As String

        strSubKey = GetRegSubKey(mstrDeviceClass)
        If strSubKey = "" Then Exit Sub

        '//レジストリ値を全て取得
        Call GetLDN(strEnvNames, strEnvValues, intCount)
        If intCount > 0 Then
            For intCnt = 0 To intCount - 1
                If strEnvValues(intCnt) = mstrKeyName Then
                    '' Del
                    Call DeleteRegValue(HKEY_LOCAL_MACHINE, strSubKey, strEnvNames(intCnt))
                End If
            Next
        End If

        '//"サブキー名＋DeviceClass"を取得
        strKeyTemp = GetSubKeyName(mstrDeviceClass, mstrKeyName, False)

        '//サブキーが存在する時
        If ExistKeyName(strKeyTemp) = True Then
            '//キーを削除
            DeleteKeyName(strKeyTemp)
        End If

        '//オブジェクト初期化
        Clear()

    End Sub

    ''' <summary>
    ''' Writes a value named strPvalue with data strPname under RegKeyTemp in HKEY_LOCAL_MACHINE,
    ''' independent of mstrDeviceClass, and always returns True; GetListPrinter reads these pairs
    ''' back.
    ''' </summary>
    Function ListPrinter(ByVal strPvalue As String, ByVal strPname As String) As Boolean
        Dim strSubKey As String

        '//サブキーを取得
        strSubKey = RegKeyTemp

        '// ---------------------------------------------------------------------
        '//レジストリ値をローカルマシンに書き込み
        Call SetRegStringV2(HKEY_LOCAL_MACHINE, strSubKey, strPvalue, strPname)

        ListPrinter = True

    End Function
    ''' <summary>
    ''' Enumerates the RegKeyTemp values that ListPrinter writes: names into strEnvNames, data into
    ''' strEnvValues and their number into intCount.
    ''' </summary>
    Public Sub GetListPrinter(ByRef strEnvNames() As String, ByRef strEnvValues() As String, ByRef intCount As Short)
        Dim strSubKey As String

        strSubKey = RegKeyTemp
        Call GetRegEnumValueV2(HKEY_LOCAL_MACHINE, strSubKey, strEnvNames, strEnvValues, intCount)
    End Sub
End Class
