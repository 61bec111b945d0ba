' Adds an OPOS device entry from the .inf files in the application directory. On load, the files
' matching the selected tree node's category are read for a device name. The names go into
' cboData(0), and the full paths go into cboData(3) at the same index. Choosing a device refills
' cboData(1) with the communication types read from its .inf. Choosing a USB type asks gobjOPOS
' for the device count under the file's driver class GUID and lists ports in cboData(2). Add saves
' through gobjOPOS.Read, then deletes RegKeyTemp, reloads the main form and closes. Cancel only
' deletes RegKeyTemp and closes.
Option Compare Text
Option Strict Off
Option Explicit On

Friend Class AddDeviceFrm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' When True, ClearPrinter keeps every device except StandardCash; when False it keeps only
	''' StandardCash.
	''' </summary>
	Public mblnFlag As Boolean
	''' <summary>
	''' Set True before a selection in cboData(0) made from code, so the index-0 handler skips
	''' rebuilding the type list; that handler resets it to False after every change.
	''' </summary>
	Public blnLoad As Boolean
	''' <summary>
	''' True once cboData(2) holds USB port names, so later USB type changes reuse the list instead
	''' of querying the GUID and count again; a non-USB type or a form load resets it.
	''' </summary>
	Public mLoadUsbFlag As Boolean
	
	Private Sub cboData_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboData.SelectedIndexChanged
        Dim Index As Short = cboData.GetIndex(eventSender)

        Dim lngNumDev As Integer
        Dim strTmp As String
        Dim i As Integer
        Select Case Index
            Case 0
                ' A user's device change reloads the types and selects the first one, which fires
                ' the index-1 branch for that type.
                If blnLoad = False Then
                    Call PrinterList()
                    Call ReadDeviceType()
                    If cboData(1).Items.Count <> 0 Then cboData(1).SelectedIndex = 0
                End If
                blnLoad = False

            Case 1
                ' Under Option Compare Text these checks ignore case. The GUID comes from
                ' filList's current file, which ReadDeviceType last aligned to the chosen device.
                If (cboData(0).Text = "A7" And cboData(1).Text = "A7U") Or (cboData(0).Text = "A8" And cboData(1).Text = "A8U") Or (cboData(0).Text = "A9" And cboData(1).Text = "A9U") Or (cboData(0).Text = "A10" And cboData(1).Text = "A10U") Or (cboData(0).Text = "A10" And cboData(1).Text = "A10PLUSU") Or (cboData(0).Text = "MINIO" And cboData(1).Text = "MINIOU") Or (cboData(0).Text = "ECP500" And cboData(1).Text = "ECP500U") Or (cboData(0).Text = "BarcodeReader" And cboData(1).Text = "BarcodeReaderU") Then
                    If mLoadUsbFlag = False Then
                        gobjOPOS.mstrDriverClassGUID = ReadDriverClassGUIDU(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                        lngNumDev = gobjOPOS.NumberofDevicesV3(gobjOPOS.mstrDriverClassGUID)
                        ' Only counts from 1 to 99 build a port list; 0 or 100 and above disables
                        ' the port list and the Add button and warns instead.
                        If lngNumDev <> 0 And lngNumDev < 100 Then
                            cboData(2).Items.Clear()
                            For i = 0 To lngNumDev - 1
                                ' Names are built from the 1-based unit number, e.g. i = 0 gives
                                ' "USB001" and i = 9 gives "USB010".
                                If i < 9 Then
                                    strTmp = "USB00" & CStr(i + 1)
                                Else
                                    strTmp = "USB0" & CStr(i + 1)
                                End If
                                cboData(2).Items.Add(strTmp)
                            Next
                            mLoadUsbFlag = True
                            cboData(2).Enabled = True
                            cboData(2).SelectedIndex = 0
                        Else
                            cboData(2).Enabled = False
                            cmdExecute(2).Enabled = False
                            MsgBox("Not Connect USB Device and Power off!-1", MsgBoxStyle.Exclamation, "EasySet OPOS Setup")
                        End If
                    Else
                        ' Ports were already listed for an earlier USB choice, so only the Add
                        ' button is re-enabled.
                        cmdExecute(2).Enabled = True
                    End If
                ElseIf (cboData(0).Text = "StandardCash" And cboData(1).Text = "StandardCashU") Then
                    If mLoadUsbFlag = False Then
                        gobjOPOS.mstrDriverClassGUID = ReadDriverClassGUIDU(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                        lngNumDev = gobjOPOS.NumberofDevicesV3(gobjOPOS.mstrDriverClassGUID)
                        If lngNumDev <> 0 And lngNumDev < 100 Then
                            cboData(2).Items.Clear()
                            For i = 0 To lngNumDev - 1
                                If i < 9 Then
                                    strTmp = "USB00" & CStr(i + 1)
                                Else
                                    strTmp = "USB0" & CStr(i + 1)
                                End If
                                cboData(2).Items.Add(strTmp)
                            Next
                            mLoadUsbFlag = True
                            cboData(2).Enabled = True
                            cboData(2).SelectedIndex = 0
                        Else
                            cboData(2).Enabled = False
                            cmdExecute(2).Enabled = False
                            MsgBox("Not Connect USB Device and Power off!-2", MsgBoxStyle.Exclamation, "EasySet OPOS Setup")
                        End If
                    Else
                        cmdExecute(2).Enabled = True
                    End If
                Else
                    ' Non-USB types need no port; clearing the flag makes the next USB choice
                    ' query the device count afresh.
                    cboData(2).Items.Clear()
                    mLoadUsbFlag = False
                    cboData(2).Enabled = False
                    cmdExecute(2).Enabled = True
                End If
            Case 2
        End Select
    End Sub
	
	''' <summary>
	''' Both paths re-enable cboData(0) and delete RegKeyTemp before closing. Add saves first, then
	''' reloads the main form so that form shows the new entry.
	''' </summary>
	Private Sub cmdExecute_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExecute.Click
        Dim Index As Short = cmdExecute.GetIndex(eventSender)
        Select Case Index
            Case 1 'Cancel
                cboData(0).Enabled = True
                DeleteKeyName(RegKeyTemp)
                Me.Close()

            Case 2 'Add
                cboData(0).Enabled = True
                Call SaveDeviceName()

                DeleteKeyName(RegKeyTemp)
                RENRAVELFrm.MainFrm_reLoad()
                Me.Close()
        End Select
    End Sub
	
	''' <summary>
	''' Rebuilds the paired device lists in cboData(0) and cboData(3), keeping entries by mblnFlag.
	''' The arrays hold at most 11 kept entries, indices 0 to 10.
	''' </summary>
	Private Sub ClearPrinter()
        Dim strList(10) As String
        Dim strAdd(10) As String
        Dim i, j As Short
        j = -1
        If mblnFlag = True Then
            For i = 0 To cboData(0).Items.Count - 1
                ' Set again on every pass because each selection below fires the handler, which
                ' resets it to False.
                blnLoad = True
                ' Selecting the index makes Text return that item, so cboData(0) and cboData(3) at
                ' the same index give a name and its .inf path.
                cboData(0).SelectedIndex = i
                cboData(3).SelectedIndex = i
                If cboData(0).Text <> "StandardCash" Then
                    j = j + 1
                    strList(j) = cboData(0).Text
                    strAdd(j) = cboData(3).Text
                End If
            Next
        Else
            For i = 0 To cboData(0).Items.Count - 1
                blnLoad = True
                cboData(0).SelectedIndex = i
                cboData(3).SelectedIndex = i
                If cboData(0).Text = "StandardCash" Then
                    j = j + 1
                    strList(j) = cboData(0).Text
                    strAdd(j) = cboData(3).Text
                End If
            Next
        End If
        cboData(0).Items.Clear()
        cboData(3).Items.Clear()
        For i = 0 To j
            blnLoad = True
            cboData(0).Items.Add(strList(i))
            cboData(3).Items.Add(strAdd(i))
        Next

        If cboData(0).Items.Count <> 0 Then cboData(0).SelectedIndex = 0
    End Sub
	
	''' <summary>
	''' Patterns exist only for the five categories below; any other node name leaves the file
	''' list's pattern as it was.
	''' </summary>
	Private Sub AddDeviceFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		blnLoad = False
        filList.Path = My.Application.Info.DirectoryPath

        Select Case strSelNodeName
            Case "POSPrinter"
                filList.Pattern = "POSPrinter*.inf"
            Case "CashDrawer"
                filList.Pattern = "CashDrawer*.inf"
            Case "Scanner"
                filList.Pattern = "Scanner*.inf"
            Case "LineDisplay"
                filList.Pattern = "LineDisplay*.inf"
            Case "MSR"
                filList.Pattern = "MSR*.inf"
        End Select

        ' Selecting the first device here already runs the index-0 handler with blnLoad False, so
        ' the types are loaded once there and again on the next line.
        Call ReadDeviceName()
        Call ReadDeviceType()
        If cboData(0).Items.Count <> 0 Then cboData(0).SelectedIndex = 0
        If cboData(1).Items.Count <> 0 Then cboData(1).SelectedIndex = 0
        ' These lines come after the selections above, so any port list that the handler filled
        ' during load is left disabled and is queried again on the next USB choice.
        cboData(2).Enabled = False
        mLoadUsbFlag = False
    End Sub
	

	''' <summary>
	''' Fills cboData(0) with the name read from each matching .inf, and cboData(3) with that file's
	''' full path at the same index.
	''' </summary>
	Private Sub ReadDeviceName()
		Dim i As Short
		Dim strTmp As String
		Dim strFileName As String
		
		strTmp = ""
		strFileName = ""
		cboData(0).Items.Clear()
		cboData(3).Items.Clear()
		For i = 0 To filList.Items.Count - 1
			' Selecting each entry makes FileName return that file.
			filList.SelectedIndex = i
			strTmp = ""
			strFileName = My.Application.Info.DirectoryPath & "\" & filList.FileName
			'READ SERIAL DEVICE NAME
            strTmp = ReadDeviceNameS(strFileName)
            ' The readers are tried in order: serial, USB, network, then printer. The first
            ' non-empty result is used.
            If strTmp = "" Then
                'READ USB DEVICE NAME
                strTmp = ReadDeviceNameU(strFileName)
                If strTmp = "" Then
                    'READ NETWORK DEVICE NAME
                    strTmp = ReadDeviceNameN(strFileName)
                    If strTmp = "" Then
                        'READ PRINTER FILE NAME
                        strTmp = ReadDeviceNameP(strFileName)
                    End If
                End If
            End If
            ' Files that yield no name are skipped, so list positions here can differ from filList
            ' positions.
            If strTmp <> "" Then
				' Drops the last character, e.g. a 6-character value keeps its first 5.
				strTmp = Mid(strTmp, 1, Len(strTmp) - 1)
				cboData(0).Items.Add(strTmp)
				cboData(3).Items.Add(strFileName)
			End If
		Next 
		If cboData(0).Items.Count <> 0 Then cboData(0).SelectedIndex = 0
	End Sub
	
	''' <summary>
	''' Lists the communication types of the selected device in cboData(1). These values are added
	''' as read, without the trim that ReadDeviceName applies to device names.
	''' </summary>
	Private Sub ReadDeviceType()
		Dim i As Short
		Dim iNumDev As Integer
		Dim strTmp As String
		
		i = 0
		iNumDev = 0
		strTmp = ""
		cboData(1).Items.Clear()
		' This aligns the file list with the chosen device's .inf, kept in cboData(3) at the same
		' index, so that FileName names it even where a file gave no device name.
		cboData(3).SelectedIndex = cboData(0).SelectedIndex
		' Strips the directory and its backslash, e.g. with directory "C:\App" (6 characters),
		' "C:\App\CashDrawer1.inf" is read from position 8, giving "CashDrawer1.inf".
		filList.SelectedIndex = filList.Items.IndexOf(Mid(cboData(3).Text, Len(My.Application.Info.DirectoryPath) + 2))
		' The count from the file decides how many type slots are filled; slots beyond those each
		' family handles add nothing.
		iNumDev = ReadCommunicationNumber(My.Application.Info.DirectoryPath & "\" & filList.FileName)
        ' Printer slots in order: 0 serial, 1 USB, 2 network.
        If Mid(filList.FileName, 1, 10) = "POSPrinter" Then
            For i = 0 To iNumDev - 1
                strTmp = ""
                If i = 0 Then
                    strTmp = ReadDeviceNameS(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                ElseIf i = 1 Then
                    strTmp = ReadDeviceNameU(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                ElseIf i = 2 Then
                    strTmp = ReadDeviceNameN(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                End If
            Next
        ElseIf Mid(filList.FileName, 1, 10) = "CashDrawer" Then
            For i = 0 To iNumDev - 1
                strTmp = ""
                If i = 0 Then
                    strTmp = ReadDeviceNameS(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                ElseIf i = 1 Then
                    strTmp = ReadDeviceNameU(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                ElseIf i = 2 Then
                    strTmp = ReadDeviceNameN(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                ElseIf i = 3 Then
                    strTmp = ReadDeviceNameG(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                End If
            Next
        ElseIf Mid(filList.FileName, 1, 7) = "Scanner" Then
            For i = 0 To iNumDev - 1
                strTmp = ReadDeviceNameU(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                If i = 0 Then
                    strTmp = ReadDeviceNameS(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                ElseIf i = 1 Then
                    strTmp = ReadDeviceNameU(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                End If
            Next
        ElseIf Mid(filList.FileName, 1, 11) = "LineDisplay" Then
            For i = 0 To iNumDev - 1
                strTmp = ""
                If i = 0 Then
                    strTmp = ReadDeviceNameS(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                End If
            Next
        ElseIf Mid(filList.FileName, 1, 3) = "MSR" Then
            For i = 0 To iNumDev - 1
                strTmp = ""
                If i = 0 Then
                    strTmp = ReadDeviceNameS(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                End If
            Next
        Else
            For i = 0 To iNumDev - 1
                strTmp = ""
                If i = 0 Then
                    strTmp = ReadDeviceNameS(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                ElseIf i = 1 Then
                    strTmp = ReadDeviceNameP(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                ElseIf i = 2 Then
                    strTmp = ReadDeviceNameU(My.Application.Info.DirectoryPath & "\" & filList.FileName)
                    cboData(1).Items.Add(strTmp)
                End If
            Next
        End If
    End Sub
	
	''' <summary>
	''' Fetches the installed printers' descriptions and names and clears cboData(1); the index-0
	''' handler calls ReadDeviceType right after to refill it.
	''' </summary>
	Private Sub PrinterList()
		Dim strDescription() As String
		Dim strNames() As String
		Dim iCount As Short
		Dim i As Integer
		gobjOPOS.GetListPrinter(strDescription, strNames, iCount)
		cboData(1).Items.Clear()
		If iCount > 0 Then
			For i = 0 To iCount - 1
				If strNames(i) = cboData(0).Text Then
				End If
			Next 
		End If
	End Sub
	
	''' <summary>
	''' Realigns cboData(3) with the chosen device and passes its .inf path and the chosen type to
	''' gobjOPOS.Read. With no devices listed nothing is saved, but the Add path still deletes
	''' RegKeyTemp and reloads.
	''' </summary>
	Private Sub SaveDeviceName()
		Dim strSec As String
		
		If cboData(0).Items.Count <> 0 Then
			cboData(3).SelectedIndex = cboData(0).SelectedIndex
			strSec = cboData(3).Text ' Inf Directory
			gobjOPOS.Read(strSec, cboData(1).Text)
		End If
    End Sub
End Class
