' Drives a setup window that lists registered line-display entries from the local-machine registry
' in a tree and edits them through the shared OPOS object gobjOPOS. MainFrm_reLoad rebuilds the
' tree from the registry, loading each entry only to pick its text colour. Selecting a node loads
' the entry again and fills the labels, the logical-name list and the button states. The
' cmdExecute array dispatches by index to the actions, and each action that changes data re-runs
' the selection handler or the reload so the panel follows the registry. Option Compare Text makes
' every string comparison here case-insensitive, including the prefix and model checks.
Option Compare Text

Imports Microsoft.Win32
Imports System.Management

Friend Class RENRAVELFrm
	Inherits System.Windows.Forms.Form
    Public Const DEVICE_COUNT As Integer = 1
    ''' <summary>
    ''' DEVICE_NAME and IMGINDEX are parallel: entry i names a root node and gives its image index,
    ''' so a new device class needs an entry at the same position in both.
    ''' </summary>
    Public DEVICE_NAME() As String = {"LineDisplay"}
    Public IMGINDEX() As Integer = {2}
    ''' <summary>
    ''' Stepped by Timer1_Tick through 0 to 6 and back to 0.
    ''' </summary>
    Public imgIdx As Integer
    ''' <summary>
    ''' LineDisplay = 0 is the position of "LineDisplay" in DEVICE_NAME.
    ''' </summary>
    Enum DEVINDEX As Integer
        LineDisplay = 0
    End Enum

    ''' <summary>
    ''' Seven ticks make one cycle, for example 6 becomes 7 and is reset to 0. Every tick that
    ''' starts with imgIdx at 0, including the first, sets the interval to 5000 ms.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Timer1.Tick
        If imgIdx = 0 Then
            Timer1.Interval = 5000
        End If

        imgIdx = imgIdx + 1
        If imgIdx > 6 Then
            imgIdx = 0
        End If
    End Sub
	
	''' <summary>
	''' Button indices map to actions: 0 add device, 1 remove device, 2 settings dialog, 3 rename
	''' key, 4 to 6 add, remove and rename a logical name, 7 port range, 8 quit, 9 external utility.
	''' </summary>
	Private Sub cmdExecute_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExecute.Click
		Dim Index As Short = cmdExecute.GetIndex(eventSender)
		Select Case Index
			Case 0
				AddNewDevice(eventSender, eventArgs)
			Case 1
				RemoveDevice(eventSender, eventArgs)
			Case 2
                SettingFrm.ShowDialog()
			Case 3
                RenameKey()
            Case 4
                AddNewLDN()
            Case 5
                RemoveLDN()
            Case 6
                RenameLDN()
            Case 7
                PortRangeFrm.Show()
            Case 8
                End
            Case 9
                ExecuteShell()
        End Select
    End Sub

    Private Sub ExecuteShell()

        ' Any failure to start the program, such as a missing file, goes to the handler, which
        ' shows the error text instead of raising it.
        On Error GoTo ErrorHandler

        Shell("C:\Program Files\EasySet\PrintNVImage\PrintNVImage.exe", AppWinStyle.NormalFocus)

        Exit Sub

ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "EasySet NVImage")

    End Sub


    ''' <summary>
    ''' Blanks the five detail labels, empties and disables the logical-name list, and disables
    ''' buttons 0, 1 and 3 to 6; buttons 2 and 7 to 9 keep their state.
    ''' </summary>
    Private Sub UnableLabel()
        lblData(0).Text = ""
        lblData(1).Text = ""
        lblData(2).Text = ""
        lblData(3).Text = ""
        lblData(4).Text = ""
        cboLDN.Items.Clear()
        cboLDN.Enabled = False
        cmdExecute(0).Enabled = False
        cmdExecute(1).Enabled = False
        cmdExecute(3).Enabled = False
        cmdExecute(4).Enabled = False
        cmdExecute(5).Enabled = False
        cmdExecute(6).Enabled = False
End Sub

	
    Private Sub AddNewDevice(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Errors jump to ERR_H, which just leaves, so a failed Find or add shows no message.
        On Error GoTo ERR_H

        Dim tempNode As TreeNode
        Dim tempIdx As Short

        tempNode = TreeView.SelectedNode

        ' After the dialog the new entry's class and key are read from gobjOPOS.
        If AddDeviceFrm.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        For tempIdx = 0 To DEVICE_NAME.Length - 1
            If gobjOPOS.mstrDeviceClass = DEVICE_NAME(tempIdx) Then
                ' Find searches the whole tree by key; roots are keyed by their DEVICE_NAME, so
                ' (0) is that root, and the child gets image 2.
                tempNode = TreeView.Nodes.Find(gobjOPOS.mstrDeviceClass, True)(0).Nodes.Add(gobjOPOS.mstrKeyName, gobjOPOS.mstrKeyName, 2)
            End If
        Next

        ' The panel is refreshed, then UnableLabel blanks it, so a node must be selected again
        ' before editing.
        TreeView_Click(TreeView, New System.EventArgs())

        UnableLabel()

        Exit Sub
ERR_H:

    End Sub

    Private Sub RemoveDevice(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim tempNode As TreeNode

        ' Acts on the entry currently loaded in gobjOPOS, which the selection handler set.
        If MsgBox("Do you want to remove all of information about '" & gobjOPOS.mstrKeyName & "'?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information) <> MsgBoxResult.Yes Then Exit Sub
        gobjOPOS.Remove()

        tempNode = TreeView.SelectedNode
        If TreeView.Nodes.Count > tempNode.Index Then
            TreeView.Nodes.RemoveAt(tempNode.Index)
        End If

        ' The tree is rebuilt from the registry, so its final contents come from what remains
        ' registered.
        Call MainFrm_reLoad()

        TreeView_Click(TreeView, New System.EventArgs())
    End Sub

    Private Sub RenameKey()

        Dim tempNode As TreeNode

        ' RenameFrm is shared with RenameLDN: mstrName is seeded before showing and read back
        ' after, and mblnSuccess False leaves everything unchanged.
        RenameFrm.mstrName = gobjOPOS.mstrKeyName
        RenameFrm.ShowDialog()

        If RenameFrm.mblnSuccess = False Then Exit Sub

        gobjOPOS.RenameKey(RenameFrm.mstrName)

        tempNode = TreeView.SelectedNode
        ' Node key and text come from gobjOPOS.mstrKeyName, so the tree shows the name RenameKey
        ' stored.
        tempNode.Name = gobjOPOS.mstrKeyName
        tempNode.Text = gobjOPOS.mstrKeyName

    End Sub

    Private Sub AddNewLDN()

        AddLDNFrm.ShowDialog()
        ' Cancel and failure are checked separately; both must pass before AddLDN runs.
        If AddLDNFrm.mblnCancel = True Then Exit Sub
        If AddLDNFrm.mblnSuccess = False Then Exit Sub
        ' On success the selection handler rebuilds cboLDN so the new name appears; a False result
        ' leaves the panel as it was.
        If gobjOPOS.AddLDN(AddLDNFrm.mstrName) = True Then
            TreeView_Click(TreeView, New System.EventArgs())
        Else
            MsgBox("Cannot register Logical Device Name because Device Name and Logical Device Name are the same.")
        End If

    End Sub

    Private Sub RemoveLDN()
        If MsgBox("Logical Device Name '" & cboLDN.Text & "' is currently used. Do you want to remove it?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The refresh rebuilds the list; if it ends up empty, remove and rename are disabled
            ' there.
            gobjOPOS.RemoveLDN(cboLDN.Text)
            TreeView_Click(TreeView, New System.EventArgs())
        End If
    End Sub
    Private Sub RenameLDN()
        Dim tempOldLDN, tempNewLDN As String

        ' The old name is saved first because RenameFrm.mstrName is overwritten with the new one.
        tempOldLDN = cboLDN.Text
        RenameFrm.mstrName = cboLDN.Text
        RenameFrm.ShowDialog()
        If RenameFrm.mblnSuccess = False Then Exit Sub
        tempNewLDN = RenameFrm.mstrName
        If gobjOPOS.RenameLDN(tempOldLDN, tempNewLDN) = True Then
            TreeView_Click(TreeView, New System.EventArgs())
        Else
            MsgBox("Cannot register Logical Device Name because Device Name and Logical Device Name are the same.")
        End If

    End Sub
	
	Private Sub RENRAVELFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The tree is built before the timer starts.
        Call MainFrm_reLoad()
        Timer1.Start()
	End Sub


    ''' <summary>
    ''' Builds POSPrinter and CashDrawer roots without clearing the tree; printer entries are
    ''' coloured by the ADKConfig prefix and cash-drawer entries by the Description prefix.
    ''' </summary>
    Public Sub MainFrm_reLoad2()

        Dim regValue As Object
        Dim tempIdx As Short
        Dim tempNode As TreeNode
        Dim VERSION As Object = "RENRAVEL OPOS Setup Version " & My.Application.Info.Version.ToString(3)


        ' Sets the shared ESC value to character 27, the ASCII escape.
        ESC.Value = Chr(27)

        ' A fresh OPOSCls replaces the shared object, dropping any entry loaded before.
        gobjOPOS = New OPOSCls

        gobjOPOS.Remove()

        tempNode = TreeView.Nodes.Add("POSPrinter", "POSPrinter", 1)
        tempNode = TreeView.Nodes.Add("CashDrawer", "CashDrawer", 3)

        Call loadRegistryPathByCmdSize()

        lblCopyright(1).Text = VERSION

        regValue = GetRegEnumKey(HKEY_LOCAL_MACHINE, conPOSPrinter_RegistryKey)
        If regValue.Equals(Nothing) = False And IsDBNull(regValue) = False Then
            For tempIdx = 0 To UBound(regValue)
                tempNode = TreeView.Nodes.Find("POSPrinter", True)(0).Nodes.Add(regValue(tempIdx), regValue(tempIdx), 2)
                gobjOPOS.Load(tempNode.Parent.Name, tempNode.Name)

                ' Mid(...,1,7) takes the first seven characters; with Option Compare Text the
                ' match ignores case, so a matching prefix gets &H80000012 and anything else grey.
                If Mid(gobjOPOS.mstrADKConfig, 1, 7) = "EasySet" Then
                    tempNode.ForeColor = ColorTranslator.FromOle(&H80000012)
                Else
                    tempNode.ForeColor = ColorTranslator.FromOle(&H808080)
                End If
            Next

            regValue = Nothing
        End If

        regValue = GetRegEnumKey(HKEY_LOCAL_MACHINE, conCashDrawer_RegistryKey)
        If regValue.Equals(Nothing) = False And IsDBNull(regValue) = False Then
            For tempIdx = 0 To UBound(regValue)
                tempNode = TreeView.Nodes.Find("CashDrawer", True)(0).Nodes.Add(regValue(tempIdx), regValue(tempIdx), 4)
                gobjOPOS.Load(tempNode.Parent.Name, tempNode.Name)

                If Mid(gobjOPOS.mstrDescription, 1, 7) = "EasySet" Then
                    tempNode.ForeColor = ColorTranslator.FromOle(&H80000012)
                Else
                    tempNode.ForeColor = ColorTranslator.FromOle(&H808080)
                End If
            Next

            regValue = Nothing
        End If

        Frame1.Visible = True


        lblData(0).Text = ""
        lblData(1).Text = ""
        lblData(2).Text = ""
        lblData(3).Text = ""
        lblData(4).Text = ""
        cboLDN.Items.Clear()
        cboLDN.Enabled = False
        cmdExecute(0).Enabled = False
        cmdExecute(1).Enabled = False
        cmdExecute(3).Enabled = False
        cmdExecute(4).Enabled = False
        cmdExecute(5).Enabled = False
        cmdExecute(6).Enabled = False

        ' Clears the shared port name along with the panel.
        mstrPortName = ""

    End Sub

    ''' <summary>
    ''' Clears and rebuilds the tree from the registry, then resets the detail panel and port name;
    ''' it runs at load and after a device is removed.
    ''' </summary>
    Sub MainFrm_reLoad()

        Dim ii As Integer
        Dim regValue As Object
        Dim tempIdx As Short
        Dim tempSubIdx As Short
        Dim tempFindNode, tempNode As TreeNode
        Dim VERSION As Object = "RENRAVEL OPOS Setup Version " & My.Application.Info.Version.ToString(3)


        ESC.Value = Chr(27)

        gobjOPOS = New OPOSCls

        gobjOPOS.Remove()

        ' Clearing first keeps repeated reloads from duplicating roots.
        TreeView.Nodes.Clear()

        For ii = 0 To DEVICE_NAME.Length - 1
            tempNode = TreeView.Nodes.Add(DEVICE_NAME(ii), DEVICE_NAME(ii), IMGINDEX(ii))
            ' Setting SelectedImageIndex equal keeps the icon unchanged when the node is selected.
            tempNode.SelectedImageIndex = tempNode.ImageIndex
        Next

        ' Called before any registry key below is enumerated.
        Call loadRegistryPathByCmdSize()

        lblCopyright(1).Text = VERSION

        For tempIdx = 0 To TreeView.Nodes.Count - 1
            ' Only the root whose text equals DEVICE_NAME(0) gets an enumeration; any other root
            ' gets Nothing and no children.
            If TreeView.Nodes(tempIdx).Text = DEVICE_NAME(0) Then
                regValue = GetRegEnumKey(HKEY_LOCAL_MACHINE, conLineDisplay_RegistryKey)
            Else
                regValue = Nothing
            End If

            If regValue.Equals(Nothing) = False And IsDBNull(regValue) = False Then
                For tempSubIdx = 0 To UBound(regValue)
                    tempFindNode = TreeView.Nodes.Find(TreeView.Nodes(tempIdx).Text, True)(0)
                    ' Children are keyed and labelled by registry subkey name and take the
                    ' parent's image, so Load below receives class and key as a pair.
                    tempNode = tempFindNode.Nodes.Add(regValue(tempSubIdx), regValue(tempSubIdx), tempFindNode.ImageIndex)
                    tempNode.SelectedImageIndex = tempFindNode.ImageIndex
                    ' Loaded only to read mstrADKConfig for the colour; gobjOPOS keeps the last
                    ' entry loaded.
                    gobjOPOS.Load(tempNode.Parent.Name, tempNode.Name)

                    If Mid(gobjOPOS.mstrADKConfig, 1, 7) = "EasySet" Then
                        tempNode.ForeColor = ColorTranslator.FromOle(&H80000012)
                    Else
                        tempNode.ForeColor = ColorTranslator.FromOle(&H808080)
                    End If

                Next

                regValue = Nothing
            End If
        Next

        Frame1.Visible = True


        lblData(0).Text = ""
        lblData(1).Text = ""
        lblData(2).Text = ""
        lblData(3).Text = ""
        lblData(4).Text = ""
        cboLDN.Items.Clear()
        cboLDN.Enabled = False
        cmdExecute(0).Enabled = False
        cmdExecute(1).Enabled = False
        cmdExecute(3).Enabled = False
        cmdExecute(4).Enabled = False
        cmdExecute(5).Enabled = False
        cmdExecute(6).Enabled = False

        mstrPortName = ""

    End Sub

    ''' <summary>
    ''' Also called directly by the actions with plain EventArgs; it passes Nothing on, which is
    ''' fine because the handler reads SelectedNode, not its argument.
    ''' </summary>
    Private Sub TreeView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TreeView.AfterSelect
        Call TreeView_AfterSelect(eventSender, Nothing)
    End Sub
    ''' <summary>
    ''' A root node clears gobjOPOS and enables only Add Device; a child loads its entry and fills
    ''' the panel. On Error Resume Next means a failing step is skipped and the rest still runs.
    ''' </summary>
    Private Sub TreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect

        Dim tempNode As TreeNode
        Dim tempdevice() As String, tempLdn() As String
        Dim tempIdx As Short
        Dim tempLoopIdx As Integer

        On Error Resume Next

        tempNode = TreeView.SelectedNode
        If (tempNode Is Nothing) Then
            Exit Sub
        End If
        If tempNode.Name = "POSPrinter" Then
            ' The flag is True only when the POSPrinter node is selected.
            AddDeviceFrm.mblnFlag = True
        Else
            AddDeviceFrm.mblnFlag = False
        End If


        strSelNodeName = tempNode.Name

        Dim bolDeviceFlg As Boolean = False
        ' Runs over the root count and indexes DEVICE_NAME, relying on MainFrm_reLoad adding one
        ' root per DEVICE_NAME entry.
        For tempLoopIdx = 0 To (TreeView.Nodes.Count - 1)
            If tempNode.Name = DEVICE_NAME(tempLoopIdx) Then
                bolDeviceFlg = True
                Exit For
            End If
        Next

        If bolDeviceFlg = True Then
            '追加
            gobjOPOS.Clear()

            cmdExecute(0).Enabled = True
            cmdExecute(1).Enabled = False
            cmdExecute(2).Enabled = False
            cmdExecute(3).Enabled = False
            cmdExecute(4).Enabled = False
            cmdExecute(5).Enabled = False
            cmdExecute(6).Enabled = False

            lblData(0).Text = ""
            lblData(1).Text = ""
            lblData(2).Text = ""
            lblData(3).Text = ""
            lblData(4).Text = ""
            cboLDN.Items.Clear()
        Else
            '編集
            cmdExecute(0).Enabled = False
            cmdExecute(1).Enabled = True
            cmdExecute(2).Enabled = True
            cmdExecute(3).Enabled = True
            cmdExecute(4).Enabled = True
            cmdExecute(5).Enabled = True
            cmdExecute(6).Enabled = True

            With gobjOPOS
                ' Parent name is the device class and node name the registry key, the same pair
                ' used when the tree was built.
                Call .Load(tempNode.Parent.Name, tempNode.Name)

                lblData(0).Text = .mstrDeviceName
                lblData(1).Text = .mstrDeviceDesc
                lblData(2).Text = .mstrADKConfig
                lblData(3).Text = .mstrDeviceClass
                lblData(4).Text = .mstrPort

                ' GetLDN fills parallel arrays of logical names and device keys with a count in
                ' tempIdx; only names whose device equals the loaded key are listed, and a count
                ' of 0 skips the loop.
                Call .GetLDN(tempLdn, tempdevice, tempIdx)
            End With

            cboLDN.Items.Clear()
            If tempIdx > 0 Then

                For tempLoopIdx = 0 To tempIdx - 1
                    If tempdevice(tempLoopIdx) = gobjOPOS.mstrKeyName Then
                        cboLDN.Items.Add(tempLdn(tempLoopIdx))
                    End If
                Next

            End If

            ' Add stays on either way; remove and rename need a selected name, so the first is
            ' selected when any exist.
            If cboLDN.Items.Count = 0 Then
                cmdExecute(4).Enabled = True
                cmdExecute(5).Enabled = False
                cmdExecute(6).Enabled = False
            Else
                cboLDN.SelectedIndex = 0
                cmdExecute(4).Enabled = True
                cmdExecute(5).Enabled = True
                cmdExecute(6).Enabled = True
            End If

            ' Option Compare Text makes these matches case-insensitive. Models in this list keep
            ' the LDN buttons and the designer's colours. Any other device name leaves only Remove
            ' Device, Device Setup and Rename Key enabled, and greys its name and description.
            Select Case gobjOPOS.mstrDeviceName
                Case "ECP500S", "ECP500P", "ECP500U", "A9S", "A9P", "A9U", "A10S", "A10P", "A10U", "A10PLUSS", "A10PLUSP", "A10PLUSU", "MINIOS", "MINIOP", "MINIOU", "A8S", "A8U", "A8N", "A7S", "A7U", "A7N", "StandardCashS", "StandardCashP", "StandardCashU", "StandardCashN", "StandardCashG", "PB_POS01/02S", "Z-6170S", "ZEBEXS", "LPU237S", "EasySet"
                    lblData(0).ForeColor = Color.Blue
                    lblData(1).ForeColor = Color.Blue
                    cboLDN.ForeColor = Color.Red
                Case Else
                    cmdExecute(0).Enabled = False
                    cmdExecute(1).Enabled = True
                    cmdExecute(2).Enabled = True
                    cmdExecute(3).Enabled = True
                    cmdExecute(4).Enabled = False
                    cmdExecute(5).Enabled = False
                    cmdExecute(6).Enabled = False

                    lblData(0).ForeColor = ColorTranslator.FromOle(&H808080)
                    lblData(1).ForeColor = ColorTranslator.FromOle(&H808080)

                    cboLDN.ForeColor = ColorTranslator.FromOle(&H808080)
            End Select

            '上記以外の場合
            If Mid(gobjOPOS.mstrADKConfig, 1, 7) <> "EasySet" Then
                cmdExecute(0).Enabled = False
                cmdExecute(1).Enabled = True
                cmdExecute(2).Enabled = False
                cmdExecute(3).Enabled = False
                cmdExecute(4).Enabled = False
                cmdExecute(5).Enabled = False
                cmdExecute(6).Enabled = False

                lblData(0).ForeColor = ColorTranslator.FromOle(&H808080)
                lblData(1).ForeColor = ColorTranslator.FromOle(&H808080)

                cboLDN.ForeColor = ColorTranslator.FromOle(&H808080)
            End If

        End If

        ' The list is enabled only when it has items, which also covers root nodes, whose list was
        ' cleared.
        If cboLDN.Items.Count = 0 Then
            cboLDN.Enabled = False
        Else
            cboLDN.Enabled = True
        End If

    End Sub

End Class
