Imports System.IO
Imports EasySet_OPOS_LD
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Joins the tests to the program: its own forms and registry paths, a clean LineDisplay key per
''' test, and a timer that answers the dialogs a job opens.
''' </summary>
Friend Module Program

    Friend ReadOnly Property Forms As EasySet_OPOS_LD.My.MyProject.MyForms
        Get
            Return EasySet_OPOS_LD.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Empties the registry that the program and the stand-ins share and chooses its paths.
    ''' </summary>
    Friend Sub ResetRegistry()
        modSetup.loadRegistryPathByCmdSize()
        Registry.LocalMachine.DeleteSubKeyTree("Software", False)
    End Sub

    Friend Function LineDisplayKey(Optional ByVal Name As String = "") As String
        Return modSetup.RegKeyLineDisplay & If(Name = "", "", "\" & Name)
    End Function

    ''' <summary>
    ''' Makes a device key by hand, as another setup program would.
    ''' </summary>
    Friend Sub MakeDevice(ByVal KeyName As String, ByVal DeviceName As String, ByVal ADKConfig As String, Optional ByVal Port As String = "COM1")
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(LineDisplayKey(KeyName))
            key.SetValue("DeviceName", DeviceName)
            key.SetValue("DeviceDesc", DeviceName & " display")
            key.SetValue("ADKConfig", ADKConfig)
            key.SetValue("Port", Port)
            key.SetValue("BaudrateSel", "6,7")
            key.SetValue("Baudrate", 6, RegistryValueKind.DWord)
            key.SetValue("BitLengthSel", "0,1")
            key.SetValue("BitLength", 1, RegistryValueKind.DWord)
            key.SetValue("ParitySel", "0,1,2")
            key.SetValue("StopSel", "1")
            key.SetValue("Stop", 1, RegistryValueKind.DWord)
            key.SetValue("HandShakeSel", "2")
            key.SetValue("HandShake", 2, RegistryValueKind.DWord)
            key.SetValue("Blink", "0")
            key.SetValue("Brightness", "100")
        End Using
    End Sub

    Friend Sub AddLDN(ByVal LDN As String, ByVal KeyName As String)
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(LineDisplayKey())
            key.SetValue(LDN, KeyName)
        End Using
    End Sub

    Friend Function ReadValue(ByVal KeyName As String, ByVal ValueName As String) As Object
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(LineDisplayKey(KeyName))
            Return If(key Is Nothing, Nothing, key.GetValue(ValueName))
        End Using
    End Function

    Friend Function SubKeys() As String()
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(LineDisplayKey())
            Return If(key Is Nothing, New String() {}, key.GetSubKeyNames())
        End Using
    End Function

    ''' <summary>
    ''' Shows the main window as the program starts it, on the LineDisplay root.
    ''' </summary>
    Friend Function MainWindow() As RENRAVELFrm
        Dim frm As RENRAVELFrm = Forms.RENRAVELFrm
        If frm.Visible Then frm.MainFrm_reLoad() Else frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Friend Function Node(ByVal frm As RENRAVELFrm, ByVal KeyName As String) As TreeNode
        Return frm.TreeView.Nodes.Find(KeyName, True).FirstOrDefault()
    End Function

    Friend Sub SelectNode(ByVal frm As RENRAVELFrm, ByVal KeyName As String)
        frm.TreeView.SelectedNode = Node(frm, KeyName)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs Job while a timer on this thread hands each modal window that opens to Answer once.
    ''' </summary>
    Friend Sub WithDialogs(ByVal Answer As Action(Of Form), ByVal Job As Action)
        Dim handled As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    handled.RemoveWhere(Function(f) Not f.Visible)
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                        Dim dialog As Form = f
                        If f.Visible AndAlso f.Modal AndAlso handled.Add(f) Then f.BeginInvoke(Sub() Answer(dialog))
                    Next
                End Sub
            timer.Start()
            Job()
        End Using
    End Sub

    ''' <summary>
    ''' Answers every message box with Result and other dialogs with Dialog.
    ''' </summary>
    Friend Function Reply(ByVal Result As DialogResult, Optional ByVal Dialog As Action(Of Form) = Nothing) As Action(Of Form)
        Return Sub(f)
                   If f.GetType().Name = "MessageBoxForm" Then
                       f.DialogResult = Result
                   ElseIf Dialog IsNot Nothing Then
                       Dialog(f)
                   End If
               End Sub
    End Function

    ''' <summary>
    ''' Types Text into a box as a user does: the text, then the key release the forms listen to.
    ''' </summary>
    Friend Sub TypeInto(ByVal Box As TextBox, ByVal Text As String)
        Box.Text = Text
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.A)})
    End Sub

    ''' <summary>
    ''' What Job writes to standard output, where the LineDisplay stand-in reports its calls.
    ''' </summary>
    Friend Function Output(ByVal Job As Action) As String
        Dim saved As IO.TextWriter = Console.Out
        Dim writer As New IO.StringWriter
        Console.SetOut(writer)
        Try
            Job()
        Finally
            Console.SetOut(saved)
        End Try
        Return writer.ToString()
    End Function

End Module
