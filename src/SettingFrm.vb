' Lets the user view and change the settings of one OPOS device held in the shared gobjOPOS
' object, save them, and optionally run a device test. On load, the port prefix (COM, LPT, USB,
' TCP or GPIO) and the device class decide which controls are filled and shown. Each serial
' setting is handled in two steps: a Setting routine builds the combo list from a comma-separated
' code string, and then the matching Set routine selects the stored code, so the list must exist
' before a value is chosen. Save reverses this through the Get functions, which turn display text
' back into numeric codes, and then writes the object out. Option Compare Text makes every string
' comparison here case-insensitive, so a port of "usb001" still matches the "USB" prefix tests.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The form holds no copy of the settings; it reads gobjOPOS in Load and writes the same fields
''' back in Save, so whatever the controls show at Save time replaces the stored values.
''' </summary>
Friend Class SettingFrm
    Inherits System.Windows.Forms.Form

#Region "             メンバー変数宣言              "

    Public procStep As Integer

    Public oldDrawerState As Integer

#End Region

#Region "             定数宣言              "

    'DeviceTextの使用フラグ
    Public Const DISP_DT_NORMAL As Integer = 0
    ''' <summary>
    ''' These values are passed as the attribute argument of DisplayText in
    ''' PrintingTest_LineDisplay.
    ''' </summary>
    Public Const DISP_DT_BLINK As Integer = 1
    Public Const DISP_DT_REVERSE As Integer = 2
    Public Const DISP_DT_BLINK_REVERSE As Integer = 3
#End Region

#Region "イベント定義"

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    End Sub

#End Region

#Region "Btn Execute Click"

    ''' <summary>
    ''' Handles both buttons of the cmdExecute control array. Index 0 saves and then tests the
    ''' device; index 1 saves and then closes the form. The two execute buttons and the drawer-check
    ''' button are disabled for the whole call, so another save or test cannot start while one is in
    ''' progress. They are enabled again after either branch.
    ''' </summary>
    Private Sub cmdExecute_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExecute.Click
        ' GetIndex returns the control-array index of the button that raised the event.
        Dim Index As Short = cmdExecute.GetIndex(eventSender)

        _cmdExecute_0.Enabled = False
        _cmdExecute_1.Enabled = False
        Me.btnCheckDrawer.Enabled = False

        Select Case Index
            Case 0  'テストボタン Device Test
                ' Saving first is required because DeviceTest reads the parity, baud rate and bit
                ' length from gobjOPOS rather than from the controls.
                Save()
                DeviceTest()
            Case 1
                Save()
                Me.Close()
        End Select

        Me.btnCheckDrawer.Enabled = True
        _cmdExecute_0.Enabled = True
        _cmdExecute_1.Enabled = True
    End Sub

#End Region

#Region "Form Load"

    ''' <summary>
    ''' The steps run in a fixed order: the port list is built before the port is selected, and each
    ''' serial list is filled before its value is set. Visibility is applied last, first by port
    ''' type and then by device class. Setting txtData texts here also fires txtData_Change.
    ''' </summary>
    Private Sub SettingFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = gobjOPOS.mstrDeviceName & " Device Settings "

        With gobjOPOS
            'V2.00.1.0 Modified.コピー元のPGのままだった。5/13 ---- Start
            lblName(0).Text = .mstrDeviceName
            'V2.00.1.0 Modified.コピー元のPGのままだった。5/13 ---- End

            'COM rs-232 , 그외의 것만 사용가능하게 하는데 가능한 것을 선택하는 것이다.
            If (Mid(.mstrPort, 1, 3) = "LPT" Or Mid(.mstrPort, 1, 3) = "USB" Or Mid(.mstrPort, 1, 3) = "TCP") Then
                ' LPT, USB and TCP ports pass False; every other port passes True. SettingPort
                ' shows the COM list only when the prefix is really "COM", so for example "GPIO1"
                ' passes True but still gets the GPIO list.
                SettingPort(False)
            Else
                SettingPort(True)
            End If

            ' For USB, the stored port is selected only for the listed device names. For other USB
            ' devices the combo keeps the text SettingPort put there, which is the stored port
            ' when between 1 and 99 devices were found.
            If (Mid(.mstrPort, 1, 3) = "USB") Then
                If .mstrDeviceName = "A7U" Or .mstrDeviceName = "A8U" Or .mstrDeviceName = "A9U" Or .mstrDeviceName = "A10U" Or _
                                                     (.mstrDeviceName = "A10PLUSU" Or .mstrDeviceName = "MINIOU" Or _
                                                     .mstrDeviceName = "ECP500U" Or .mstrDeviceName = "StandardCashU") Then

                    SetPort(.mstrPort)
                End If
            Else
                SetPort(.mstrPort)
            End If
            ' Each selection string lists the codes allowed for this device, for example "6,7,10";
            ' the stored value is a single code from the same set.
            SettingBaudRate(.mstrBaudrateSel)
            SetBaudrate(.mlngBaudrate)

            SettingBitLength(.mstrBitLengthSel)
            SetBitLength(.mlngBitLength)

            SettingParity(.mstrParitySel)
            SetParity(.mlngParity)

            SettingStop(.mstrStopSel)
            SetStop(.mlngStop)

            SettingHandshake(.mstrHandShakeSel)
            SetHandShake(.mlngHandShake)

            If gobjOPOS.mstrDeviceClass = "CashDrawer" Then
                SettingOpenLevel()
                SetOpenLevel(.mlngOpenLevel)

                SettingConnectorPinNo()
                SetConnectorPinNo(.mlngConnectorPinNo)

                ' txtData(4) and txtData(5) are range-checked in txtData_Change on every
                ' assignment. A stored value outside 0 to 255 therefore shows a message and is
                ' replaced by 100, whatever the device class.
                txtData(4).Text = .mlngPulseOnTime
                txtData(5).Text = .mlngPulseOffTime

            ElseIf gobjOPOS.mstrDeviceClass = "Scanner" Then

            ElseIf gobjOPOS.mstrDeviceClass = "MSR" Then

                txtData(4).Text = .mstrJISTwo
                txtData(5).Text = .mstrTransmitSentinels
                txtData(7).Text = .mstrISO
                txtData(8).Text = .mstrJISOne

            ElseIf gobjOPOS.mstrDeviceClass = "LineDisplay" Then

                ' The LineDisplay and MSR fields reuse txtData(4), (5), (7), (8) and (9). Each
                ' class gives these boxes its own meaning, and Save reads them back under the same
                ' class test.
                txtData(4).Text = .mstrInterCharWait
                txtData(5).Text = .mstrReverse
                txtData(7).Text = .mstrBlink
                txtData(8).Text = .mstrBrightness
                txtData(9).Text = .mstrCharacterSet

            Else

            End If

            ' These buffer, sleep and timeout fields are filled for every device class and port
            ' type.
            txtData(0).Text = .mlngInputBuf
            txtData(1).Text = .mlngOutputBuf
            txtData(2).Text = .mlngInputSleep
            txtData(3).Text = .mlngTimeout
            txtData(6).Text = .mlngImageSleep

            ' Only the final Else branch, which covers COM and any unlisted prefix, shows the
            ' serial combos 1 to 5 and their labels 2 to 6. TCP additionally shows Text1 and
            ' Label1 with the stored address.
            If Mid(.mstrPort, 1, 3) = "LPT" Or Mid(.mstrPort, 1, 3) = "USB" Then

                cboData(1).Visible = False
                cboData(2).Visible = False
                cboData(3).Visible = False
                cboData(4).Visible = False
                cboData(5).Visible = False

                lblName(2).Visible = False
                lblName(3).Visible = False
                lblName(4).Visible = False
                lblName(5).Visible = False
                lblName(6).Visible = False
                Text1.Enabled = False
                Text1.Visible = False
                Label1.Enabled = False
                Label1.Visible = False

            ElseIf Mid(.mstrPort, 1, 3) = "TCP" Then

                Text1.Text = .mstrTcpIp
                Text1.Enabled = True
                Text1.Visible = True
                Label1.Enabled = True
                Label1.Visible = True

                cboData(1).Visible = False
                cboData(2).Visible = False
                cboData(3).Visible = False
                cboData(4).Visible = False
                cboData(5).Visible = False

                lblName(2).Visible = False
                lblName(3).Visible = False
                lblName(4).Visible = False
                lblName(5).Visible = False
                lblName(6).Visible = False

            ElseIf Mid(.mstrPort, 1, 4) = "GPIO" Then
                cboData(1).Visible = False
                cboData(2).Visible = False
                cboData(3).Visible = False
                cboData(4).Visible = False
                cboData(5).Visible = False
                'Vis0.0.1.4 Modified Start
                lblName(2).Visible = False
                lblName(3).Visible = False
                lblName(4).Visible = False
                lblName(5).Visible = False
                lblName(6).Visible = False
                'Vis0.0.1.4 Modified End
                Text1.Enabled = False
                Text1.Visible = False
                Label1.Enabled = False
                Label1.Visible = False
            Else
                cboData(1).Visible = True
                cboData(2).Visible = True
                cboData(3).Visible = True
                cboData(4).Visible = True
                cboData(5).Visible = True

                lblName(2).Visible = True
                lblName(3).Visible = True
                lblName(4).Visible = True
                lblName(5).Visible = True
                lblName(6).Visible = True
                Text1.Enabled = False
                Text1.Visible = False
                Label1.Enabled = False
                Label1.Visible = False
            End If

            'CASH DRAWER SETTINGS 초기화부분
            _FrameName_3.Enabled = False
            ' The device-specific frame and its controls are hidden first, and each class branch
            ' below shows only what it uses. Scanner and unlisted classes therefore keep them
            ' hidden.
            cboData(6).Visible = False
            cboData(7).Visible = False
            txtData(4).Visible = False
            txtData(5).Visible = False
            txtData(7).Visible = False
            txtData(8).Visible = False
            txtData(9).Visible = False
            txtData(10).Visible = False
            _lblName_13.Visible = False
            _lblName_14.Visible = False
            _lblName_15.Visible = False
            _lblName_16.Visible = False
            _lblName_19.Visible = False
            _lblName_20.Visible = False
            btnCheckDrawer.Visible = False
            btnCheckDrawer.Text = "CheckDrawer(unknown)"

            If .mstrDeviceClass = "CashDrawer" Then
                ' For a cash drawer, cboData(6) holds the open level, cboData(7) the pin number,
                ' and txtData(4) and (5) the two pulse times.
                _FrameName_3.Text = "CashDrawer Settings"
                _FrameName_3.Enabled = True
                cboData(6).Visible = True
                cboData(7).Visible = True
                txtData(4).Visible = True
                txtData(5).Visible = True
                _lblName_13.Visible = True
                _lblName_14.Visible = True
                _lblName_15.Visible = True
                _lblName_16.Visible = True
                btnCheckDrawer.Visible = True
                _lblName_13.Text = "Open Level :"
                _lblName_14.Text = "Pin No :"
                _lblName_15.Text = "Pulse ON Time :"
                _lblName_16.Text = "Pulse OFF Time :"


            ElseIf gobjOPOS.mstrDeviceClass = "Scanner" Then
                _FrameName_3.Text = "Scanner Settings"
            ElseIf gobjOPOS.mstrDeviceClass = "LineDisplay" Then
                _FrameName_3.Text = "LineDisplay Settings"
                _FrameName_3.Enabled = True
                _lblName_13.Visible = True
                _lblName_14.Visible = True
                _lblName_15.Visible = True
                _lblName_16.Visible = True
                _lblName_19.Visible = True
                txtData(4).Visible = True
                txtData(5).Visible = True
                txtData(7).Visible = True
                txtData(8).Visible = True
                txtData(9).Visible = True

                _lblName_13.Text = "Blink :"
                _lblName_14.Text = "Brightness :"
                _lblName_15.Text = "InterCharWait :"
                _lblName_16.Text = "Reverse :"
                _lblName_19.Text = "CharacterSet :"

            ElseIf gobjOPOS.mstrDeviceClass = "MSR" Then
                _FrameName_3.Text = "MSR Settings"
                _FrameName_3.Enabled = True
                _lblName_13.Visible = True
                _lblName_14.Visible = True
                _lblName_15.Visible = True
                _lblName_16.Visible = True
                txtData(4).Visible = True
                txtData(5).Visible = True
                txtData(7).Visible = True
                txtData(8).Visible = True

                _lblName_13.Text = "ISO :"
                _lblName_14.Text = "JIS :"
                _lblName_15.Text = "JIS2 :"
                _lblName_16.Text = "Transmit Sentinel :"

            Else
                _FrameName_3.Text = "[ Device Description ]"
            End If
        End With

    End Sub

#End Region

#Region "             関数定義              "

    ''' <summary>
    ''' Copies every control back into gobjOPOS and persists it with .Save(False). The port is
    ''' stored before the numeric check, so it changes even when nothing else is saved.
    ''' </summary>
    Private Sub Save()
        Dim lngCOPort As Integer

        With gobjOPOS
            .mstrPort = GetPort()
            ' The number after the three-letter prefix is read. "USB012" gives 12, "COM10" gives 10
            ' and "TCP9100" gives 9100; a port with no number, or an empty one, gives 0.
            lngCOPort = Val(Mid(.mstrPort, 4))

            ' Val yields a negative number only when the text after the prefix starts with a minus
            ' sign, for example "COM-1" gives -1. In that case no other field is written and the
            ' object is not saved.
            If lngCOPort >= 0 Then
                ' The port number is 1-based and the device index is 0-based: "USB001" gives 1 and
                ' so index 0. For device names that do not end in "U", GetSymbolicLink returns
                ' Nothing.
                .mstrSymbolicLink = GetSymbolicLink(lngCOPort - 1)
                ' On ports whose serial combos are empty, such as LPT, USB and TCP, the Get
                ' functions match no text and each returns 0.
                .mlngBaudrate = GetBaudrate()
                .mlngBitLength = GetBitLength()
                .mlngParity = GetParity()
                .mlngStop = GetStop()
                .mlngHandShake = GetHandShake()
                .mlngInputBuf = Val(txtData(0).Text)
                .mlngOutputBuf = Val(txtData(1).Text)
                .mlngInputSleep = Val(txtData(2).Text)
                .mlngImageSleep = Val(txtData(6).Text)
                .mlngTimeout = Val(txtData(3).Text)

                ' The TCP address is taken from Text1 for every port type, including when that box
                ' is hidden.
                .mstrTcpIp = Text1.Text

                If .mstrDeviceClass = "CashDrawer" Then
                    .mlngOpenLevel = GetOpenLevel()
                    .mlngConnectorPinNo = GetConnectorPinNo()
                    .mlngPulseOnTime = Val(txtData(4).Text)
                    .mlngPulseOffTime = Val(txtData(5).Text)

                ElseIf .mstrDeviceClass = "Scanner" Then

                ElseIf .mstrDeviceClass = "LineDisplay" Then
                    ' Each value round-trips through Val, so it is stored as a clean number:
                    ' "12abc" becomes "12" and non-numeric text becomes "0".
                    .mstrInterCharWait = Val(txtData(4).Text).ToString
                    .mstrReverse = Val(txtData(5).Text).ToString
                    .mstrBlink = Val(txtData(7).Text).ToString
                    .mstrBrightness = Val(txtData(8).Text).ToString
                    .mstrCharacterSet = Val(txtData(9).Text).ToString
                ElseIf .mstrDeviceClass = "MSR" Then
                    .mstrJISTwo = Val(txtData(4).Text).ToString
                    .mstrTransmitSentinels = Val(txtData(5).Text).ToString
                    .mstrISO = Val(txtData(7).Text).ToString
                    .mstrJISOne = Val(txtData(8).Text).ToString

                Else
                End If
                .Save(False)
            End If
        End With
    End Sub


#Region "COM Port, TCP/IP Setting"
    ''' <summary>
    ''' Rebuilds the port list from the stored port's prefix. blnCOM alone does not select the COM
    ''' list; the prefix must also be "COM", and that branch returns early.
    ''' </summary>
    Private Sub SettingPort(ByVal blnCOM As Boolean)
        Dim strSerial As String
        Dim Serial As Integer
        Dim i As Integer

        cboData(0).Items.Clear()

        If blnCOM And Mid(gobjOPOS.mstrPort, 1, 3) = "COM" Then
            cboData(0).Items.Add("COM1")
            cboData(0).Items.Add("COM2")
            cboData(0).Items.Add("COM3")
            cboData(0).Items.Add("COM4")
            cboData(0).Items.Add("COM5")
            cboData(0).Items.Add("COM6")
            cboData(0).Items.Add("COM7")
            cboData(0).Items.Add("COM8")
            cboData(0).Items.Add("COM9")
            cboData(0).Items.Add("COM10")

            Exit Sub
        End If

        With gobjOPOS

            If Mid(.mstrPort, 1, 3) = "USB" Then
                ' Asks for the number of attached devices of the driver class. No list is built
                ' for 0 devices, or for 100 or more.
                Serial = .NumberofDevicesV3(gobjOPOS.mstrDriverClassGUID)
                If Serial <> 0 And Serial < 100 Then
                    'V2.00.1.0 Modified.USBの場合でも設定１ページ目のpostテキストボックスの正しいデータを受け取るようにした。5/11 --- Start
                    If .mstrDeviceName = "StandardCashU" And .mstrPort = "USB" Then
                        ' A bare "USB" port for this device is rewritten in gobjOPOS itself before
                        ' being shown, so it is saved as "USB001".
                        .mstrPort = "USB001"
                    End If
                    'V2.00.1.0 Modified.USBの場合でも設定１ページ目のpostテキストボックスの正しいデータを受け取るようにした。5/11 --- End
                    cboData(0).Text = .mstrPort
                    ' Names are padded to three digits: i = 0 gives "USB001", i = 8 gives
                    ' "USB009", i = 9 gives "USB010", and i = 98 gives "USB099". The limit of
                    ' fewer than 100 devices keeps every name at three digits.
                    For i = 0 To Serial - 1
                        If (i < 9) Then
                            strSerial = "USB00" & (i + 1)
                        Else
                            strSerial = "USB0" & (i + 1)
                        End If
                        cboData(0).Items.Add(strSerial)
                    Next i
                End If
            ElseIf Mid(.mstrPort, 1, 3) = "TCP" Then
                cboData(0).Items.Add("TCP9100")
            ElseIf Mid(.mstrPort, 1, 4) = "GPIO" Then
                cboData(0).Items.Add("GPIO1")
            Else
                ' Any other prefix, LPT included, gets the LPT1 to LPT8 list only for device names
                ' ending in "P"; otherwise the list stays empty.
                If Microsoft.VisualBasic.Right(.mstrDeviceName, 1) = "P" Then
                    cboData(0).Items.Add("LPT1")
                    cboData(0).Items.Add("LPT2")
                    cboData(0).Items.Add("LPT3")
                    cboData(0).Items.Add("LPT4")
                    cboData(0).Items.Add("LPT5")
                    cboData(0).Items.Add("LPT6")
                    cboData(0).Items.Add("LPT7")
                    cboData(0).Items.Add("LPT8")
                End If
            End If

        End With


    End Sub

    ''' <summary>
    ''' Setting Text can show a value that is not in the list. If the assignment raises an error,
    ''' the first list item is selected instead.
    ''' </summary>
    Private Sub SetPort(ByVal strPort As String)
        On Error GoTo ErrorHandler

        cboData(0).Text = strPort

        Exit Sub
ErrorHandler:
        cboData(0).SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Returns the combo text as shown, which may be a value the user typed rather than a list
    ''' item.
    ''' </summary>
    Private Function GetPort() As String

        GetPort = cboData(0).Text

    End Function

    'V2.00.1.0 Modified.SetupDispのポート選択の問題。4/16 ---- End
    'V2.00.1.0 Modified.SetupDispのポート選択の問題。4/16 ---- Start
    Private Function GetSymbolicLink(ByVal Index As Integer) As String
        ' Only device names ending in "U" are looked up. The function returns the driver-class
        ' device ID at the given 0-based index, but only when at least one device of that class is
        ' present; otherwise it returns Nothing.
        Dim lngDeviceNo As Integer

        If Microsoft.VisualBasic.Right(gobjOPOS.mstrDeviceName, 1) = "U" Then
            lngDeviceNo = gobjOPOS.NumberofDevicesV3(gobjOPOS.mstrDriverClassGUID)

            ' Under Option Strict Off the device count is used directly as a condition, so any
            ' nonzero count counts as True.
            If lngDeviceNo Then
                'V2.00.1.0 Modified.SetupDispのポート選択の問題。4/16 ---- End
                GetSymbolicLink = gobjOPOS.GetDeviceIDV3(gobjOPOS.mstrDriverClassGUID, Index)
            End If
        End If
    End Function

#End Region

#Region "Setting Ports"
    ''' <summary>
    ''' Fills the baud-rate list from codes 4 to 10, for example "5,6" adds "4800 bps" and "9600
    ''' bps". Unknown codes are skipped. Only COM ports use the code string; GPIO always gets 9600
    ''' bps, and other ports get an empty list.
    ''' </summary>
    Private Sub SettingBaudRate(ByVal strBaudrateSel As String)
        Dim strSplit As Object
        Dim i As Integer

        cboData(1).Items.Clear()

        strSplit = Split(strBaudrateSel, ",")
        If IsDBNull(strSplit) Then Exit Sub

        If Mid(gobjOPOS.mstrPort, 1, 3) = "COM" Then
            For i = 0 To UBound(strSplit)
                Select Case strSplit(i)
                    Case "4" : cboData(1).Items.Add("2400 bps")
                    Case "5" : cboData(1).Items.Add("4800 bps")
                    Case "6" : cboData(1).Items.Add("9600 bps")
                    Case "7" : cboData(1).Items.Add("19200 bps")
                    Case "8" : cboData(1).Items.Add("38400 bps")
                    Case "9" : cboData(1).Items.Add("57600 bps")
                    Case "10" : cboData(1).Items.Add("115200 bps")
                End Select
            Next i
        ElseIf Mid(gobjOPOS.mstrPort, 1, 4) = "GPIO" Then
            cboData(1).Items.Add("9600 bps")
        End If

        strSplit = Nothing
    End Sub

    ''' <summary>
    ''' Uses the same code-to-text table as SettingBaudRate. A code outside 4 to 10 leaves the combo
    ''' text unchanged.
    ''' </summary>
    Private Sub SetBaudrate(ByVal lngBaudrate As Integer)
        On Error GoTo ErrorHandler

        If Mid(gobjOPOS.mstrPort, 1, 3) = "COM" Then
            Select Case lngBaudrate
                Case 4 : cboData(1).Text = "2400 bps"
                Case 5 : cboData(1).Text = "4800 bps"
                Case 6 : cboData(1).Text = "9600 bps"
                Case 7 : cboData(1).Text = "19200 bps"
                Case 8 : cboData(1).Text = "38400 bps"
                Case 9 : cboData(1).Text = "57600 bps"
                Case 10 : cboData(1).Text = "115200 bps"
            End Select
        ElseIf Mid(gobjOPOS.mstrPort, 1, 4) = "GPIO" Then
            cboData(1).Text = "9600 bps"
        End If

        Exit Sub
ErrorHandler:
        cboData(1).SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' This is the inverse of SetBaudrate: "19200 bps" gives 7. Text not in the table returns the
    ''' Integer default of 0.
    ''' </summary>
    Private Function GetBaudrate() As Integer

        Select Case cboData(1).Text
            Case "2400 bps" : GetBaudrate = 4
            Case "4800 bps" : GetBaudrate = 5
            Case "9600 bps" : GetBaudrate = 6
            Case "19200 bps" : GetBaudrate = 7
            Case "38400 bps" : GetBaudrate = 8
            Case "57600 bps" : GetBaudrate = 9
            Case "115200 bps" : GetBaudrate = 10
        End Select

    End Function

    ''' <summary>
    ''' Bit-length codes map as 0 to "7 bit" and 1 to "8 bit"; other codes add nothing.
    ''' </summary>
    Private Sub SettingBitLength(ByVal strBitLengthSel As String)
        Dim strSplit As Object
        Dim i As Integer

        cboData(2).Items.Clear()

        strSplit = Split(strBitLengthSel, ",")
        If IsDBNull(strSplit) Then Exit Sub

        For i = 0 To UBound(strSplit)
            Select Case strSplit(i)
                Case "0" : cboData(2).Items.Add("7 bit")
                Case "1" : cboData(2).Items.Add("8 bit")
            End Select
        Next i

        strSplit = Nothing
    End Sub

    ''' <summary>
    ''' An unknown code leaves the text unchanged, and any error is ignored without a fallback
    ''' selection.
    ''' </summary>
    Private Sub SetBitLength(ByVal lngBitLength As Integer)
        On Error GoTo ErrorHandler

        Select Case lngBitLength
            Case 0 : cboData(2).Text = "7 bit"
            Case 1 : cboData(2).Text = "8 bit"
        End Select

        Exit Sub
ErrorHandler:

    End Sub

    ''' <summary>
    ''' Returns 0 for "7 bit" and also for any unmatched text, so an empty combo saves the same
    ''' value as 7 bits.
    ''' </summary>
    Private Function GetBitLength() As Integer

        Select Case cboData(2).Text
            Case "7 bit" : GetBitLength = 0
            Case "8 bit" : GetBitLength = 1
        End Select

    End Function

    ''' <summary>
    ''' Parity codes map as 0 to NONE, 1 to EVEN and 2 to ODD; DeviceTest later turns the same codes
    ''' into N, E and O.
    ''' </summary>
    Private Sub SettingParity(ByVal strParitySel As String)
        Dim strSplit As Object
        Dim i As Integer

        cboData(3).Items.Clear()

        strSplit = Split(strParitySel, ",")
        If IsDBNull(strSplit) Then Exit Sub

        For i = 0 To UBound(strSplit)
            Select Case strSplit(i)
                Case "0" : cboData(3).Items.Add("NONE")
                Case "1" : cboData(3).Items.Add("EVEN")
                Case "2" : cboData(3).Items.Add("ODD")
            End Select
        Next i

        strSplit = Nothing
    End Sub

    Private Sub SetParity(ByVal lngParity As Integer)
        On Error GoTo ErrorHandler

        Select Case lngParity
            Case 0 : cboData(3).Text = "NONE"
            Case 1 : cboData(3).Text = "EVEN"
            Case 2 : cboData(3).Text = "ODD"
        End Select

        Exit Sub
ErrorHandler:

    End Sub

    ''' <summary>
    ''' NONE and unmatched text both return 0.
    ''' </summary>
    Private Function GetParity() As Integer

        Select Case cboData(3).Text
            Case "NONE" : GetParity = 0
            Case "EVEN" : GetParity = 1
            Case "ODD" : GetParity = 2
        End Select

    End Function

    ''' <summary>
    ''' Only code 1 ("1 bit") is recognised for stop bits; a selection string without it leaves the
    ''' list empty.
    ''' </summary>
    Private Sub SettingStop(ByVal strStopSel As String)
        Dim strSplit As Object
        Dim i As Integer

        cboData(4).Items.Clear()

        strSplit = Split(strStopSel, ",")
        If IsDBNull(strSplit) Then Exit Sub

        For i = 0 To UBound(strSplit)
            Select Case strSplit(i)
                Case "1" : cboData(4).Items.Add("1 bit")
            End Select
        Next i

        strSplit = Nothing
    End Sub

    Private Sub SetStop(ByVal lngStop As Integer)
        On Error GoTo ErrorHandler

        Select Case lngStop
                             Case 1 : cboData(4).Text = "1 bit"
        End Select

        Exit Sub
ErrorHandler:

    End Sub

    ''' <summary>
    ''' Returns 1 for "1 bit" and 0 for anything else.
    ''' </summary>
    Private Function GetStop() As Integer

        Select Case cboData(4).Text
            Case "1 bit" : GetStop = 1
        End Select

    End Function

    ''' <summary>
    ''' Only code 2 ("DTR/DSR") is recognised for handshake.
    ''' </summary>
    Private Sub SettingHandshake(ByVal strHandShakeSel As String)
        Dim strSplit As Object
        Dim i As Integer

        cboData(5).Items.Clear()

        strSplit = Split(strHandShakeSel, ",")
        If IsDBNull(strSplit) Then Exit Sub

        For i = 0 To UBound(strSplit)
            Select Case strSplit(i)
                Case "2" : cboData(5).Items.Add("DTR/DSR")
            End Select
        Next i

        strSplit = Nothing
    End Sub

    ''' <summary>
    ''' An unknown code leaves the text as it was. On an error, the first list item is selected.
    ''' </summary>
    Private Sub SetHandShake(ByVal lngHandShake As Integer)
        On Error GoTo ErrorHandler

        Select Case lngHandShake
                      Case 2 : cboData(5).Text = "DTR/DSR"
        End Select

        Exit Sub
ErrorHandler:
        cboData(5).SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Returns 2 for "DTR/DSR" and 0 otherwise.
    ''' </summary>
    Private Function GetHandShake() As Integer

        Select Case cboData(5).Text
                              Case "DTR/DSR" : GetHandShake = 2
        End Select

    End Function

#End Region

#Region "CashDrawerDevice Setting"

    ''' <summary>
    ''' Open level is offered as "0" or "1"; SetOpenLevel must run after this so that index 0 exists
    ''' for its fallback.
    ''' </summary>
    Private Sub SettingOpenLevel()
        cboData(6).Items.Clear()

        cboData(6).Items.Add("0")
        cboData(6).Items.Add("1")
    End Sub

    Private Sub SetOpenLevel(ByVal lngOpenLevel As Integer)
        On Error GoTo ErrorHandler

        ' Option Strict Off lets the Integer be assigned to Text by implicit conversion, for
        ' example 1 becomes "1".
        cboData(6).Text = lngOpenLevel

        Exit Sub
ErrorHandler:
        cboData(6).SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Non-numeric text leaves the result at its default of 0.
    ''' </summary>
    Private Function GetOpenLevel() As Integer
        If IsNumeric(cboData(6).Text) Then
            GetOpenLevel = cboData(6).Text
        End If
    End Function

    ''' <summary>
    ''' Connector pins are offered as "2" and "5".
    ''' </summary>
    Private Sub SettingConnectorPinNo()
        cboData(7).Items.Clear()

        cboData(7).Items.Add("2")
        cboData(7).Items.Add("5")
    End Sub

    Private Sub SetConnectorPinNo(ByVal lngConnectorPinNo As Integer)
        On Error GoTo ErrorHandler

        cboData(7).Text = lngConnectorPinNo

        Exit Sub
ErrorHandler:
        cboData(7).SelectedIndex = 0
    End Sub

    Private Function GetConnectorPinNo() As Integer

        ' The text is converted to Integer implicitly, with no numeric check.
        GetConnectorPinNo = cboData(7).Text

    End Function

#End Region

#Region "TextBox Value change Event"

    ''' <summary>
    ''' Runs on every text change, including the assignments made in Load. Boxes 4 and 5 must hold 0
    ''' to 255 after Val. Typing "300" shows the message and resets the box to 100, and that reset
    ''' fires this handler again, which then passes. Val of non-numeric text is 0, so such text is
    ''' accepted.
    ''' </summary>
    Private Sub txtData_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtData.TextChanged
        Dim Index As Short = txtData.GetIndex(eventSender)
        Dim lngData As Long

        Select Case Index
            Case 4
                lngData = Val(txtData(4).Text)
                If (lngData < 0) Or (lngData > 255) Then
                    MsgBox("Range : 0 ≤ t1 ≤ 255, Default = 100")
                    txtData(4).Text = 100
                End If

            Case 5
                lngData = Val(txtData(5).Text)
                If lngData < 0 Or lngData > 255 Then
                    MsgBox("Range : 0 ≤ t2 ≤ 255, Default = 100")
                    txtData(5).Text = 100
                End If
        End Select
    End Sub

#End Region

#Region "Testing Device"

    ''' <summary>
    ''' Runs an interactive line-display test. It opens, claims and enables the device, and each
    ''' failure closes or releases what was already acquired. A message box before each step pauses
    ''' the test so the operator can check the display.
    ''' </summary>
    Private Sub PrintingTest_LineDisplay()
        Dim lngError As Integer

        lngError = VFD.Open(gobjOPOS.mstrKeyName)
        If lngError <> OPOS_SUCCESS Then Exit Sub

        ' ClaimDevice waits up to 3000 milliseconds for exclusive access.
        lngError = VFD.ClaimDevice(3000)
        If lngError <> OPOS_SUCCESS Then
            VFD.Close()
            Exit Sub
        End If

        ' Enabling reports failure through ResultCode rather than a return value, so ResultCode is
        ' checked next.
        VFD.DeviceEnabled = True

        If VFD.ResultCode <> OPOS_SUCCESS Then
            VFD.ReleaseDevice()
            VFD.Close()
        Else
            ' Level 1 is the internal check; OPOS health-check levels run from 1 to 3.
            VFD.CheckHealth(1)

            MsgBox("ClearText()")
            VFD.ClearText()
            MsgBox("DisplayText()")
            VFD.DisplayText("Test POS. ", DISP_DT_REVERSE)
            VFD.DisplayText("1234567890", DISP_DT_NORMAL)
            VFD.DisplayText("0987654321", DISP_DT_REVERSE)
            VFD.DisplayText("Test POS. ", DISP_DT_NORMAL)

            'Scroll test
            MsgBox("ScrollText(1, 1) UP(^)")
            ' The message boxes label directions 1 to 4 as up, down, left and right, each scrolled
            ' by one unit.
            VFD.ScrollText(1, 1)
            MsgBox("ScrollText(2, 1) DOWN(v)")
            VFD.ScrollText(2, 1)
            MsgBox("ScrollText(3, 1) LEFT(<)")
            VFD.ScrollText(3, 1)
            MsgBox("ScrollText(4, 1) RIGHT(>)")
            VFD.ScrollText(4, 1)

            'Blink test
            MsgBox("BlinkRate = 300")
            ' BlinkRate is in milliseconds. It is set before the text with the blink attribute is
            ' written, and reset to 0 afterwards so the display does not keep blinking.
            VFD.BlinkRate = 300

            VFD.ClearText()
            VFD.DisplayText("Test POS Ok ", DISP_DT_BLINK)

            MsgBox("Test POS Ok")

            VFD.BlinkRate = 0
            VFD.ClearText()

            If VFD.ResultCode <> OPOS_SUCCESS Then
                VFD.ReleaseDevice()
                VFD.Close()
            Else
                VFD.ReleaseDevice()
                VFD.Close()
            End If

        End If
    End Sub
   
    ''' <summary>
    ''' Converts the saved serial codes to text, for example parity 2 gives "O" and baud code 7
    ''' gives "19200". The word size is set only for code 1, which is 8 bits. It then dispatches by
    ''' device class; in this Select only LineDisplay runs a test.
    ''' </summary>
    Private Sub DeviceTest()
        Dim strParity, strBaudrate, strWordSize As String

        'Port's parameter setting 

        Select Case gobjOPOS.mlngParity
            Case 0 : strParity = "N"
            Case 1 : strParity = "E"
            Case 2 : strParity = "O"

        End Select

        Select Case gobjOPOS.mlngBaudrate
            Case 4 : strBaudrate = "2400"
            Case 5 : strBaudrate = "4800"
            Case 6 : strBaudrate = "9600"
            Case 7 : strBaudrate = "19200"
            Case 8 : strBaudrate = "38400"
            Case 9 : strBaudrate = "57600"
            Case 10 : strBaudrate = "115200"
        End Select

        If gobjOPOS.mlngBitLength = 1 Then
            strWordSize = "8"

        End If

        'TestButton Setting

        Select Case gobjOPOS.mstrDeviceClass
            Case "POSPrinter"
            Case "CashDrawer"
            Case "Scanner"
            Case "LineDisplay"
                PrintingTest_LineDisplay()
            Case Else

        End Select

    End Sub

#End Region

#End Region

End Class
