Imports EasySet_OPOS_LD

Public Class MainWindowTests

    <Fact>
    Public Sub LoadListsEachLineDisplayKeyUnderTheRoot()
        ResetRegistry()
        MakeDevice("A10S", "A10S", "EasySet LineDisplay")
        ' One EasySet key and one from another ADK: both must appear under the root.
        MakeDevice("OtherLD", "OtherLD", "Other ADK")

        Dim frm As RENRAVELFrm = MainWindow()

        Assert.Equal(1, frm.TreeView.Nodes.Count)
        Dim root As TreeNode = frm.TreeView.Nodes(0)
        Assert.Equal("LineDisplay", root.Text)
        ' Names are compared in lower case because the test does not fix the case the tree shows.
        Assert.Equal({"a10s", "otherld"}, root.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text.ToLower()).OrderBy(Function(s) s).ToArray())
        Assert.Equal(ColorTranslator.FromOle(&H80000012), Node(frm, "A10S").ForeColor)
        Assert.Equal(ColorTranslator.FromOle(&H808080), Node(frm, "OtherLD").ForeColor)
    End Sub

    <Fact>
    Public Sub NVImageReportsTheMissingProgramAndPortRangeShowsItsWindow()
        ResetRegistry()
        Dim frm As RENRAVELFrm = MainWindow()
        Dim title As String = Nothing

        ' Button 9 opens a modal window reporting the missing NVImage program. The answer records
        ' its title and closes it.
        WithDialogs(Sub(f)
                        title = f.Text
                        f.DialogResult = DialogResult.OK
                    End Sub, Sub() frm.cmdExecute(9).PerformClick())
        Assert.Equal("EasySet NVImage", title)

        ' PerformClick raises Click only on a visible, enabled button, so button 7 is shown first.
        ' The port range window opens without blocking, so no timer is needed.
        frm.cmdExecute(7).Visible = True
        frm.cmdExecute(7).PerformClick()
        Assert.True(Forms.PortRangeFrm.Visible)
        Assert.Equal(" Port Range ", Forms.PortRangeFrm.Text)
        Forms.PortRangeFrm.Close()
    End Sub

End Class
