Imports System.IO
Imports EasySet_OPOS_LD

''' <summary>
''' Drives Add New Device through the main window and its dialog. It checks the registry values left
''' behind, the definition-file reader and how a repeated key name is numbered.
''' </summary>
Public Class AddDeviceTests

    ''' <summary>
    ''' Add New Device on the LineDisplay root, then the dialog's Add (2) or Cancel (1) button.
    ''' </summary>
    Private Shared Function AddFromMainWindow(ByVal Button As Short) As RENRAVELFrm
        Dim frm As RENRAVELFrm = MainWindow()
        SelectNode(frm, "LineDisplay")
        ' The click on the main window's button blocks while the dialog is modal. The dialog's
        ' button is therefore pressed from the WithDialogs timer rather than after that click
        ' returns.
        WithDialogs(Sub(f) DirectCast(f, AddDeviceFrm).cmdExecute(Button).PerformClick(), Sub() frm.cmdExecute(0).PerformClick())
        Return frm
    End Function

    <Fact>
    Public Sub AddRegistersTheDeviceOfTheDefinitionFileAndASecondAddNumbersIt()
        ResetRegistry()
        Dim frm As RENRAVELFrm = AddFromMainWindow(2)

        ' The test expects the subkey to be listed as a10s yet read back as A10S, so key names are
        ' matched without regard to case.
        Assert.Equal({"a10s"}, SubKeys())
        Assert.Equal("A10S", ReadValue("A10S", "DeviceName"))
        Assert.Equal("EasySet.LineDisplay", ReadValue("A10S", ""))
        Assert.Equal("COM1", ReadValue("A10S", "Port"))
        Assert.Equal(6, ReadValue("A10S", "Baudrate"))
        Assert.Equal("4,5,6,7,8,9,10", ReadValue("A10S", "BaudrateSel"))
        Assert.Equal("437", ReadValue("A10S", "CharacterSet"))
        Assert.Equal("EasySet LineDisplay OPOS Service Object.", ReadValue("A10S", "Description"))
        Assert.Equal("2.0.0.1", ReadValue("A10S", "Version"))
        Assert.NotNull(Node(frm, "A10S"))

        AddFromMainWindow(2)
        ' Adding the same device again makes a second key with the _2 suffix instead of
        ' overwriting A10S.
        Assert.Equal({"a10s", "a10s_2"}, SubKeys().OrderBy(Function(s) s).ToArray())
        Assert.NotNull(Node(frm, "A10S_2"))

        ' A definition file with no device in it, listed first, leaves the types to A10S's own file.
        ResetRegistry()
        Dim empty As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LineDisplay-Old.inf")
        ' This file holds only a [MaxNumber] section, and the dialog must still offer just A10S.
        ' The Finally deletes the file so later tests don't pick it up.
        File.WriteAllText(empty, "[MaxNumber]" & vbLf)
        Try
            SelectNode(MainWindow(), "LineDisplay")
            Dim dialog As New AddDeviceFrm
            dialog.Show()
            Assert.Equal({"A10S"}, dialog.cboData(1).Items.Cast(Of String)().ToArray())
            dialog.cmdExecute(2).PerformClick()
        Finally
            File.Delete(empty)
        End Try
        Assert.Equal("COM1", ReadValue("A10S", "Port"))
    End Sub

    <Fact>
    Public Sub CancelRegistersNothing()
        ResetRegistry()
        Dim frm As RENRAVELFrm = AddFromMainWindow(1)

        Assert.Empty(SubKeys())
        Assert.Equal(0, frm.TreeView.Nodes(0).Nodes.Count)
    End Sub

    <Fact>
    Public Sub GetProfileStringDropsCommentsQuotesAndTabsAndGivesEmptyForWhatIsMissing()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        ' Section and key names are looked up without regard to case. The quotes, the text after a
        ' semicolon and the tabs around A10S are stripped, so Blink=;0 reads as empty.
        File.WriteAllText(Path.Combine(folder, "t.inf"), "[MaxNumber]" & vbLf & "CountNumber=3" & vbLf & "[SINFO]" & vbLf & "Port = ""COM2"" ;front counter" & vbLf & "DeviceName=" & vbTab & "A10S" & vbTab & vbLf & "Blink=;0" & vbLf)
        Dim inf As String = folder & "\t.inf"

        Assert.Equal("COM2", GetProfileString(inf, "sinfo", "PORT"))
        Assert.Equal("A10S", GetProfileString(inf, "SINFO", "DeviceName"))
        Assert.Equal("", GetProfileString(inf, "SINFO", "Blink"))
        Assert.Equal("", GetProfileString(inf, "SINFO", "Brightness"))
        Assert.Equal("", GetProfileString(inf, "PINFO", "Port"))
        Assert.Equal("", GetProfileString(folder & "\none.inf", "SINFO", "Port"))
        ' The count comes from CountNumber in [MaxNumber], and a missing file gives 0 rather than
        ' an error.
        Assert.Equal(3, ReadCommunicationNumber(inf))
        Assert.Equal(0, ReadCommunicationNumber(folder & "\none.inf"))
    End Sub

    <Fact>
    Public Sub ReadNamesTheNewKeyAfterTheLastOneTaken()
        ResetRegistry()
        MakeDevice("A10S", "A10S", "EasySet")
        MakeDevice("A10S_2", "A10S", "EasySet")
        Dim device As New OPOSCls

        device.Read(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LineDisplay.inf"), "A10S")

        ' With A10S and A10S_2 taken, Read names the new key with the next suffix, 3, and writes
        ' the device's values under it.
        Assert.Equal("A10S_3", device.mstrKeyName)
        Assert.Equal("A10S", ReadValue("A10S_3", "DeviceName"))
    End Sub

End Class
