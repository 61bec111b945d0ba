Imports EasySet_OPOS_LD

''' <summary>
''' Checks the main window's jobs (remove, rename, add and remove LDNs) against the registry and the
''' window, using keys made by hand rather than by Add.
''' </summary>
Public Class DeviceJobTests

    ''' <summary>
    ''' A listed EasySet model with the LDN Till1, and a second device with the LDN Till2.
    ''' </summary>
    Private Shared Function TwoDevices() As RENRAVELFrm
        ResetRegistry()
        MakeDevice("A10S", "A10S", "EasySet LineDisplay")
        MakeDevice("A9S", "A9S", "EasySet LineDisplay", "COM2")
        AddLDN("Till1", "A10S")
        AddLDN("Till2", "A9S")
        Dim frm As RENRAVELFrm = MainWindow()
        SelectNode(frm, "A10S")
        Return frm
    End Function

    Private Shared Function Enabled(ByVal frm As RENRAVELFrm) As String
        ' Joins the indexes of the enabled buttons among the first seven. For example, a device
        ' node with every button but Add enabled gives "123456".
        Return String.Concat(Enumerable.Range(0, 7).Select(Function(i) If(frm.cmdExecute(i).Enabled, CStr(i), "")))
    End Function

    Private Shared Function LDNs(ByVal frm As RENRAVELFrm) As String()
        Return frm.cboLDN.Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' Clicks Button, types NewName into the rename dialog, clicks Change and answers Yes.
    ''' </summary>
    Private Shared Sub RenameWith(ByVal frm As RENRAVELFrm, ByVal Button As Short, ByVal NewName As String)
        ' The confirmation message box gets Yes. The RenameFrm gets the new name and a press of
        ' its Change button. Both come from the WithDialogs timer while the main button's click is
        ' blocked.
        WithDialogs(Reply(DialogResult.Yes, Sub(f)
                                                Dim rename As RenameFrm = DirectCast(f, RenameFrm)
                                                TypeInto(rename.txtData, NewName)
                                                rename.cmdExecute(0).PerformClick()
                                            End Sub), Sub() frm.cmdExecute(Button).PerformClick())
    End Sub

    <Fact>
    Public Sub SelectingShowsTheDetailsAndTheButtonsTheDeviceAllows()
        Dim frm As RENRAVELFrm = TwoDevices()
        MakeDevice("Z9S", "Z9S", "EasySet LineDisplay")
        MakeDevice("Foreign", "A10S", "Other ADK")
        ' Z9S and Foreign were written after the window opened, so the window is reloaded to show
        ' them.
        frm = MainWindow()

        SelectNode(frm, "A10S")
        ' The five labels show the key, DeviceDesc, ADKConfig, the device class and the port.
        Assert.Equal({"A10S", "A10S display", "EasySet LineDisplay", "LineDisplay", "COM1"}, Enumerable.Range(0, 5).Select(Function(i) frm.lblData(i).Text).ToArray())
        Assert.Equal({"Till1"}, LDNs(frm))
        Assert.Equal("123456", Enabled(frm))

        SelectNode(frm, "Z9S")
        ' Z9S is EasySet but not a listed model, so only buttons 1 to 3 stay enabled and its name
        ' is drawn in a different colour.
        Assert.Equal("123", Enabled(frm))
        Assert.Equal(ColorTranslator.FromOle(&H808080), frm.lblData(0).ForeColor)

        SelectNode(frm, "Foreign")
        ' A key made for another ADK can only be removed.
        Assert.Equal("1", Enabled(frm))

        SelectNode(frm, "LineDisplay")
        ' On the root only Add is enabled, and the details are cleared.
        Assert.Equal("0", Enabled(frm))
        Assert.Equal("", frm.lblData(0).Text)
    End Sub

    <Fact>
    Public Sub RemoveDeviceAfterYesDeletesTheKeyAndItsLDNs()
        Dim frm As RENRAVELFrm = TwoDevices()

        ' No leaves both the key and its LDN in place.
        WithDialogs(Reply(DialogResult.No), Sub() frm.cmdExecute(1).PerformClick())
        Assert.Contains("a10s", SubKeys())
        Assert.Equal("A10S", ReadValue("", "Till1"))

        WithDialogs(Reply(DialogResult.Yes), Sub() frm.cmdExecute(1).PerformClick())
        ' Yes removes A10S and Till1, which points at it, but leaves A9S and Till2.
        Assert.Equal({"a9s"}, SubKeys())
        Assert.Null(ReadValue("", "Till1"))
        Assert.Equal("A9S", ReadValue("", "Till2"))
        Assert.Null(Node(frm, "A10S"))
        Assert.NotNull(Node(frm, "A9S"))
    End Sub

    <Fact>
    Public Sub RenameKeyMovesTheValuesAndLDNsToTheNewName()
        Dim frm As RENRAVELFrm = TwoDevices()

        RenameWith(frm, 3, "Front")

        Assert.Equal({"a9s", "front"}, SubKeys().OrderBy(Function(s) s).ToArray())
        Assert.Equal("A10S", ReadValue("Front", "DeviceName"))
        Assert.Equal("COM1", ReadValue("Front", "Port"))
        Assert.Equal("Front", ReadValue("", "Till1"))
        ' The tree selection follows the key to its new name.
        Assert.Equal("Front", frm.TreeView.SelectedNode.Text)
    End Sub

    <Fact>
    Public Sub RenameFormAllowsChangeOnlyForANewName()
        Dim rename As New RenameFrm With {.mstrName = "A10S"}
        rename.Show()
        Try
            TypeInto(rename.txtData, "")
            Assert.False(rename.cmdExecute(0).Enabled)
            ' A name that differs only in case counts as the same name, so Change stays disabled.
            TypeInto(rename.txtData, "a10s")
            Assert.False(rename.cmdExecute(0).Enabled)
            TypeInto(rename.txtData, "A10")
            Assert.True(rename.cmdExecute(0).Enabled)
        Finally
            rename.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AddNewLDNAddsTheNameOnOkAndNothingOnCancel()
        Dim frm As RENRAVELFrm = TwoDevices()
        Dim addLdn As Action(Of Form, Short) = Sub(f, button)
                                                   Dim dialog As AddLDNFrm = DirectCast(f, AddLDNFrm)
                                                   ' OK starts disabled until a name is typed. The
                                                   ' caller then picks Cancel (1) or OK (0).
                                                   Assert.False(dialog.cmdExecute(0).Enabled)
                                                   TypeInto(dialog.txtData, "Till3")
                                                   dialog.cmdExecute(button).PerformClick()
                                               End Sub

        WithDialogs(Sub(f) addLdn(f, 1), Sub() frm.cmdExecute(4).PerformClick())
        Assert.Null(ReadValue("", "Till3"))

        WithDialogs(Sub(f) addLdn(f, 0), Sub() frm.cmdExecute(4).PerformClick())
        ' The stored key name is compared in lower case, since the test does not fix the case in
        ' which the LDN records it.
        Assert.Equal("a10s", CStr(ReadValue("", "Till3")).ToLower())
        Assert.Equal({"Till1", "Till3"}, LDNs(frm).OrderBy(Function(s) s).ToArray())
    End Sub

    <Fact>
    Public Sub RemoveLDNAfterYesDeletesTheShownName()
        Dim frm As RENRAVELFrm = TwoDevices()

        ' Button 5 removes the LDN shown in the box, here Till1, the only LDN of A10S.
        WithDialogs(Reply(DialogResult.Yes), Sub() frm.cmdExecute(5).PerformClick())

        Assert.Null(ReadValue("", "Till1"))
        Assert.Equal("A9S", ReadValue("", "Till2"))
        Assert.Empty(LDNs(frm))
    End Sub

    <Fact>
    Public Sub RenameLDNKeepsItPointingAtTheDevice()
        Dim frm As RENRAVELFrm = TwoDevices()

        RenameWith(frm, 6, "Till9")

        Assert.Null(ReadValue("", "Till1"))
        Assert.Equal("a10s", CStr(ReadValue("", "Till9")).ToLower())
        Assert.Equal({"Till9"}, LDNs(frm))
    End Sub

    <Fact>
    Public Sub RenameKeyAndRemoveTouchOnlyTheLDNsOfTheirKey()
        TwoDevices()
        Dim device As New OPOSCls
        ' The same jobs run straight on OPOSCls, without the window, after Load picks the key.
        device.Load("LineDisplay", "A10S")

        device.RenameKey("Front")
        Assert.Equal("Front", ReadValue("", "Till1"))
        Assert.Equal("A9S", ReadValue("", "Till2"))

        ' A name another key has gives the key and its LDNs the first free name.
        device.RenameKey("A9S")
        Assert.Equal({"a9s", "a9s_2"}, SubKeys().OrderBy(Function(s) s).ToArray())
        Assert.Equal("A9S_2", ReadValue("", "Till1"))
        Assert.Equal("A9S", ReadValue("", "Till2"))

        ' Remove acts on the key that Load chose last, so only A9S_2 and the LDN pointing at it
        ' go.
        device.Load("LineDisplay", "A9S_2")
        device.Remove()
        Assert.Null(ReadValue("", "Till1"))
        Assert.Equal("A9S", ReadValue("", "Till2"))
        Assert.Equal({"a9s"}, SubKeys())
    End Sub

    <Fact>
    Public Sub RegistryHelpersTellKeysWithoutSubkeysAndMissingKeys()
        TwoDevices()

        ' GetRegEnumKey gives an Object array of subkey names, or DBNull for a key such as A10S
        ' that has values but no subkeys. ExistRegKey tells present keys from missing ones.
        Assert.Equal({"a10s", "a9s"}, DirectCast(GetRegEnumKey(HKEY_LOCAL_MACHINE, LineDisplayKey()), Object()).Cast(Of String)().ToArray())
        Assert.IsType(Of DBNull)(GetRegEnumKey(HKEY_LOCAL_MACHINE, LineDisplayKey("A10S")))
        Assert.True(ExistRegKey(HKEY_LOCAL_MACHINE, LineDisplayKey("A9S")))
        Assert.False(ExistRegKey(HKEY_LOCAL_MACHINE, LineDisplayKey("Missing")))
    End Sub

End Class
