Imports System.IO
Imports EasySet_OPOS_LD

Public Class SettingTests

    ''' <summary>
    ''' Builds the main window and selects the device's node, so later button clicks act on that
    ''' device.
    ''' </summary>
    Private Shared Function MainWindowOn(ByVal KeyName As String) As RENRAVELFrm
        Dim frm As RENRAVELFrm = MainWindow()
        SelectNode(frm, KeyName)
        Return frm
    End Function

    ''' <summary>
    ''' Device Setup from the main window; Answer works the settings dialog.
    ''' </summary>
    Private Shared Sub DeviceSetup(ByVal frm As RENRAVELFrm, ByVal Answer As Action(Of SettingFrm))
        ' Button 2 of the main window opens the settings dialog. Reply, built with
        ' DialogResult.OK, hands that dialog to Answer as a SettingFrm.
        WithDialogs(Reply(DialogResult.OK, Sub(f) Answer(DirectCast(f, SettingFrm))), Sub() frm.cmdExecute(2).PerformClick())
    End Sub

    ''' <summary>
    ''' The settings dialog of a device, loaded as Device Setup loads it.
    ''' </summary>
    Private Shared Function Settings(ByVal KeyName As String) As SettingFrm
        ' Each call replaces the shared gobjOPOS with one loaded for this LineDisplay key, and
        ' does so before the form is created and shown.
        gobjOPOS = New OPOSCls
        gobjOPOS.Load("LineDisplay", KeyName)
        Dim frm As New SettingFrm
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub OkShowsTheStoredCodesAndSavesTheChangedOnes()
        ' Starting from a reset registry makes the opening values captured below predictable.
        ResetRegistry()
        MakeDevice("A10S", "A10S", "EasySet LineDisplay")
        Dim frm As RENRAVELFrm = MainWindowOn("A10S")
        Dim shown As String() = Nothing

        DeviceSetup(frm, Sub(dialog)
                             ' Records what the dialog opens with before any edit is made, so the
                             ' later edits cannot affect these values.
                             shown = {dialog.cboData(0).Text, dialog.cboData(1).Text, dialog.cboData(2).Text, dialog.cboData(4).Text, dialog.cboData(5).Text, dialog.txtData(8).Text}
                             dialog.cboData(0).Text = "COM3"
                             dialog.cboData(1).SelectedItem = "19200 bps"
                             dialog.cboData(3).SelectedItem = "ODD"
                             dialog.txtData(8).Text = "50"
                             ' In these tests cmdExecute(1) saves and closes the dialog, and
                             ' cmdExecute(0) runs the device test.
                             dialog.cmdExecute(1).PerformClick()
                         End Sub)

        Assert.Equal({"COM1", "9600 bps", "8 bit", "1 bit", "DTR/DSR", "100"}, shown)
        Assert.Equal("COM3", ReadValue("A10S", "Port"))
        ' The registry holds codes rather than the text shown: the 19200 bps choice reads back as
        ' 7, ODD parity as 2, and the untouched "8 bit" box as 1.
        Assert.Equal(7, ReadValue("A10S", "Baudrate"))
        Assert.Equal(2, ReadValue("A10S", "Parity"))
        Assert.Equal(1, ReadValue("A10S", "BitLength"))
        Assert.Equal("50", ReadValue("A10S", "Brightness"))
        ' Moving to another node and back makes the main window show the device again, so
        ' lblData(4) must now hold the saved port.
        SelectNode(frm, "LineDisplay")
        SelectNode(frm, "A10S")
        Assert.Equal("COM3", frm.lblData(4).Text)

        ' A key with no device name saves all the same.
        MakeDevice("NoName", "", "EasySet LineDisplay")
        ' Opens the dialog directly, without the main window, for a key whose device name is
        ' empty.
        Dim unnamed As SettingFrm = Settings("NoName")
        unnamed.cboData(0).Text = "COM2"
        unnamed.cmdExecute(1).PerformClick()
        Assert.Equal("COM2", ReadValue("NoName", "Port"))
    End Sub

    <Fact>
    Public Sub DeviceTestDrivesTheDisplayThroughTheWholeSequence()
        ResetRegistry()
        MakeDevice("A10S", "A10S", "EasySet LineDisplay")
        Dim frm As RENRAVELFrm = MainWindowOn("A10S")

        ' Output collects the text written while the action runs. Inside it, the dialog first runs
        ' the device test and then OK closes the dialog.
        Dim calls As String = Output(Sub() DeviceSetup(frm, Sub(dialog)
                                                                 dialog.cmdExecute(0).PerformClick()
                                                                 dialog.cmdExecute(1).PerformClick()
                                                             End Sub))

        ' The Open argument is the key name in lower case, even though the key was made as "A10S".
        Assert.Contains("Open(""a10s"") = 0", calls)
        Assert.Contains("DisplayText(""1234567890"", 0) = 0", calls)
        Assert.Contains("ScrollText(4, 1) = 0", calls)
        ' The bracketed display text is 20 characters: the 11-character message padded with 9
        ' spaces.
        Assert.Contains("LineDisplay: [Test POS Ok         ]", calls)
        Assert.Contains("BlinkRate = 0 = 0", calls)
        ' EndsWith pins the order: ReleaseDevice comes just before Close, and Close is the last
        ' line written.
        Assert.EndsWith("ReleaseDevice() = 0" & Environment.NewLine & "LineDisplay: Close() = 0" & Environment.NewLine, calls)
    End Sub

    <Fact>
    Public Sub ThePortTypeChoosesTheRowsShown()
        ResetRegistry()
        ' The three keys differ only in their stored port: COM2, TCP9100 and LPT1.
        MakeDevice("Serial", "A10S", "EasySet", "COM2")
        MakeDevice("Network", "A8N", "EasySet", "TCP9100")
        MakeDevice("Parallel", "A10P", "EasySet", "LPT1")
        ' The baud rate box, box 5 and Text1 form one pattern per port type. Serial shows the
        ' first two, network shows only Text1, and parallel shows none.
        Dim serialRows As Func(Of SettingFrm, Boolean()) = Function(f) {f.cboData(1).Visible, f.cboData(5).Visible, f.Text1.Visible}

        Dim serial As SettingFrm = Settings("Serial")
        Assert.Equal({True, True, False}, serialRows(serial))
        Assert.Equal(10, serial.cboData(0).Items.Count)
        Assert.Equal({"9600 bps", "19200 bps"}, serial.cboData(1).Items.Cast(Of String)().ToArray())
        serial.Close()

        ' Opens the key writable to add a TcpIp value before the dialog loads, so that Text1 can
        ' show it.
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(LineDisplayKey("Network"), True)
            key.SetValue("TcpIp", "127.0.0.1")
        End Using
        Dim network As SettingFrm = Settings("Network")
        Assert.Equal({False, False, True}, serialRows(network))
        Assert.Equal("127.0.0.1", network.Text1.Text)
        Assert.Equal({"TCP9100"}, network.cboData(0).Items.Cast(Of String)().ToArray())
        network.Close()

        Dim parallel As SettingFrm = Settings("Parallel")
        Assert.Equal({False, False, False}, serialRows(parallel))
        ' Parallel lists 8 ports, where serial lists 10 and network only its stored TCP9100.
        Assert.Equal(8, parallel.cboData(0).Items.Count)
        parallel.Close()
    End Sub

    <Fact>
    Public Sub UsbUnitsComeFromTheAttachedDeviceList()
        ResetRegistry()
        MakeDevice("Usb", "A10U", "EasySet", "USB001")
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(LineDisplayKey("Usb"), True)
            key.SetValue("DriverClassGUID", "{28D78FAD-5A12-11D1-AE5B-0000F803A8C2}")
        End Using
        Dim list As String = Path.GetTempFileName()
        ' Two lines carry the key's GUID in different letter case and one does not, yet two units
        ' result. So matching ignores case, and each matching line becomes the next numbered unit.
        File.WriteAllText(list, "{28D78FAD-5A12-11D1-AE5B-0000F803A8C2} \\?\usb#vid_0483&pid_a036#1" & vbLf & "{28d78fad-5a12-11d1-ae5b-0000f803a8c2} \\?\usb#vid_0483&pid_a036#2" & vbLf & "{00000000-0000-0000-0000-000000000000} other" & vbLf)
        ' The Finally block clears this variable, so the temporary device list does not reach
        ' other tests.
        Environment.SetEnvironmentVariable("EASYSET_USB_DEVICES", list)
        Try
            Dim usb As SettingFrm = Settings("Usb")
            Assert.Equal({"USB001", "USB002"}, usb.cboData(0).Items.Cast(Of String)().ToArray())
            Assert.False(usb.cboData(1).Visible)
            usb.cboData(0).SelectedItem = "USB002"
            usb.cmdExecute(1).PerformClick()
            Assert.Equal("USB002", ReadValue("Usb", "Port"))
            ' Saving also stores the chosen unit's path, which is the text after the GUID on its
            ' line.
            Assert.Equal("\\?\usb#vid_0483&pid_a036#2", ReadValue("Usb", "SymbolicLink"))

            ' The tenth unit is USB010.
            File.WriteAllLines(list, Enumerable.Range(1, 10).Select(Function(i) "{28D78FAD-5A12-11D1-AE5B-0000F803A8C2} unit" & i))
            ' After the rewrite there are ten units, and the tenth is numbered USB010 with three
            ' digits.
            usb = Settings("Usb")
            usb.cboData(0).SelectedItem = "USB010"
            usb.cmdExecute(1).PerformClick()
            Assert.Equal("unit10", ReadValue("Usb", "SymbolicLink"))
        Finally
            Environment.SetEnvironmentVariable("EASYSET_USB_DEVICES", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub BoxesFourAndFiveAcceptOnly0To255()
        ResetRegistry()
        MakeDevice("A10S", "A10S", "EasySet LineDisplay")
        Dim display As SettingFrm = Settings("A10S")
        Dim messages As New List(Of String)

        WithDialogs(Sub(f)
                        ' For each message box that appears, records the first control text
                        ' starting with "Range", then closes the box with OK.
                        messages.Add(f.Controls.Cast(Of Control)().Select(Function(c) c.Text).FirstOrDefault(Function(t) t.StartsWith("Range")))
                        f.DialogResult = DialogResult.OK
                    End Sub,
                    Sub()
                        ' 200 is in range and raises no message, while 300 and -1 each raise one.
                        ' That gives two messages, and each rejected box ends at 100, not at the
                        ' last accepted 200.
                        display.txtData(4).Text = "200"
                        display.txtData(4).Text = "300"
                        display.txtData(5).Text = "-1"
                    End Sub)

        Assert.Equal("100", display.txtData(4).Text)
        Assert.Equal("100", display.txtData(5).Text)
        Assert.Equal(2, messages.Count)
        display.Close()
    End Sub

End Class
