<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PortRangeFrm
#Region "Windows フォーム デザイナによって生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _cmdExecute_1 As System.Windows.Forms.Button
    Public WithEvents _cmdExecute_0 As System.Windows.Forms.Button
    Public WithEvents UpDown1 As System.Windows.Forms.Label
    Public WithEvents SerialTxt As System.Windows.Forms.TextBox
    Public WithEvents ParallelTxt As System.Windows.Forms.TextBox
    Public WithEvents UpDown2 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdExecute As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PortRangeFrm))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me._cmdExecute_1 = New System.Windows.Forms.Button
        Me._cmdExecute_0 = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.UpDown1 = New System.Windows.Forms.Label
        Me.SerialTxt = New System.Windows.Forms.TextBox
        Me.ParallelTxt = New System.Windows.Forms.TextBox
        Me.UpDown2 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdExecute = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        Me.ToolTip1.Active = True
        CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Text = "Port RangeFrm"
        Me.ClientSize = New System.Drawing.Size(367, 164)
        Me.Location = New System.Drawing.Point(171, 421)
        Me.Icon = CType(resources.GetObject("PortRangeFrm.Icon"), System.Drawing.Icon)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "PortRangeFrm"
        Me._cmdExecute_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._cmdExecute_1.Text = "&Save"
        Me._cmdExecute_1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_1.Size = New System.Drawing.Size(101, 33)
        Me._cmdExecute_1.Location = New System.Drawing.Point(256, 120)
        Me._cmdExecute_1.TabIndex = 2
        Me._cmdExecute_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_1.CausesValidation = True
        Me._cmdExecute_1.Enabled = True
        Me._cmdExecute_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdExecute_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_1.TabStop = True
        Me._cmdExecute_1.Name = "_cmdExecute_1"
        Me._cmdExecute_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me._cmdExecute_0.Text = "&Default"
        Me._cmdExecute_0.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_0.Size = New System.Drawing.Size(101, 33)
        Me._cmdExecute_0.Location = New System.Drawing.Point(148, 120)
        Me._cmdExecute_0.TabIndex = 1
        Me._cmdExecute_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_0.CausesValidation = True
        Me._cmdExecute_0.Enabled = True
        Me._cmdExecute_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdExecute_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_0.TabStop = True
        Me._cmdExecute_0.Name = "_cmdExecute_0"
        Me.Frame1.Size = New System.Drawing.Size(351, 105)
        Me.Frame1.Location = New System.Drawing.Point(6, 6)
        Me.Frame1.TabIndex = 0
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Enabled = True
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Visible = True
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.Name = "Frame1"
        Me.UpDown1.Size = New System.Drawing.Size(17, 21)
        Me.UpDown1.Location = New System.Drawing.Point(132, 20)
        Me.UpDown1.TabIndex = 8
        Me.UpDown1.Text = "UpDown1"
        Me.UpDown1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UpDown1.BackColor = System.Drawing.Color.Red
        Me.UpDown1.Name = "UpDown1"
        Me.SerialTxt.AutoSize = False
        Me.SerialTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SerialTxt.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialTxt.Size = New System.Drawing.Size(26, 21)
        Me.SerialTxt.Location = New System.Drawing.Point(104, 60)
        Me.SerialTxt.TabIndex = 6
        Me.SerialTxt.Text = "4"
        Me.SerialTxt.AcceptsReturn = True
        Me.SerialTxt.BackColor = System.Drawing.SystemColors.Window
        Me.SerialTxt.CausesValidation = True
        Me.SerialTxt.Enabled = True
        Me.SerialTxt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SerialTxt.HideSelection = True
        Me.SerialTxt.ReadOnly = False
        Me.SerialTxt.MaxLength = 0
        Me.SerialTxt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SerialTxt.MultiLine = False
        Me.SerialTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SerialTxt.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SerialTxt.TabStop = True
        Me.SerialTxt.Visible = True
        Me.SerialTxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SerialTxt.Name = "SerialTxt"
        Me.ParallelTxt.AutoSize = False
        Me.ParallelTxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ParallelTxt.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParallelTxt.Size = New System.Drawing.Size(27, 21)
        Me.ParallelTxt.Location = New System.Drawing.Point(104, 20)
        Me.ParallelTxt.TabIndex = 5
        Me.ParallelTxt.Text = "2"
        Me.ParallelTxt.AcceptsReturn = True
        Me.ParallelTxt.BackColor = System.Drawing.SystemColors.Window
        Me.ParallelTxt.CausesValidation = True
        Me.ParallelTxt.Enabled = True
        Me.ParallelTxt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ParallelTxt.HideSelection = True
        Me.ParallelTxt.ReadOnly = False
        Me.ParallelTxt.MaxLength = 0
        Me.ParallelTxt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ParallelTxt.MultiLine = False
        Me.ParallelTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ParallelTxt.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ParallelTxt.TabStop = True
        Me.ParallelTxt.Visible = True
        Me.ParallelTxt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ParallelTxt.Name = "ParallelTxt"
        Me.UpDown2.Size = New System.Drawing.Size(17, 21)
        Me.UpDown2.Location = New System.Drawing.Point(132, 60)
        Me.UpDown2.TabIndex = 7
        Me.UpDown2.Text = "UpDown2"
        Me.UpDown2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UpDown2.BackColor = System.Drawing.Color.Red
        Me.UpDown2.Name = "UpDown2"
        Me.Label2.Text = "Serial :"
        Me.Label2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Size = New System.Drawing.Size(38, 15)
        Me.Label2.Location = New System.Drawing.Point(56, 64)
        Me.Label2.TabIndex = 4
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = True
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        Me.Label1.Text = "Parallel :"
        Me.Label1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Size = New System.Drawing.Size(48, 15)
        Me.Label1.Location = New System.Drawing.Point(48, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        Me.Controls.Add(_cmdExecute_1)
        Me.Controls.Add(_cmdExecute_0)
        Me.Controls.Add(Frame1)
        Me.Frame1.Controls.Add(UpDown1)
        Me.Frame1.Controls.Add(SerialTxt)
        Me.Frame1.Controls.Add(ParallelTxt)
        Me.Frame1.Controls.Add(UpDown2)
        Me.Frame1.Controls.Add(Label2)
        Me.Frame1.Controls.Add(Label1)
        Me.cmdExecute.SetIndex(_cmdExecute_1, CType(1, Short))
        Me.cmdExecute.SetIndex(_cmdExecute_0, CType(0, Short))
        CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region 
End Class
