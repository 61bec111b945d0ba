<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddDeviceFrm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _cboData_3 As System.Windows.Forms.ComboBox
	Public WithEvents filList As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	Public WithEvents _cmdExecute_1 As System.Windows.Forms.Button
	Public WithEvents _cmdExecute_2 As System.Windows.Forms.Button
	Public WithEvents _cboData_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cboData_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cboData_2 As System.Windows.Forms.ComboBox
	Public WithEvents _lblName_0 As System.Windows.Forms.Label
	Public WithEvents _lblName_1 As System.Windows.Forms.Label
	Public WithEvents _lblName_2 As System.Windows.Forms.Label
	Public WithEvents Frame As System.Windows.Forms.GroupBox
	Public DlgOpen As System.Windows.Forms.OpenFileDialog
	Public DlgSave As System.Windows.Forms.SaveFileDialog
	Public DlgFont As System.Windows.Forms.FontDialog
	Public DlgColor As System.Windows.Forms.ColorDialog
	Public DlgPrint As System.Windows.Forms.PrintDialog
	' NOTE: The following procedure is required by the Windows Form Designer
	' It can be modified using the Windows Form Designer.
	' Do not modify it using the code editor.
	Public WithEvents cboData As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents cmdExecute As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents lblName As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AddDeviceFrm))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._cboData_3 = New System.Windows.Forms.ComboBox
		Me.filList = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
		Me._cmdExecute_1 = New System.Windows.Forms.Button
		Me._cmdExecute_2 = New System.Windows.Forms.Button
		Me.Frame = New System.Windows.Forms.GroupBox
		Me._cboData_0 = New System.Windows.Forms.ComboBox
		Me._cboData_1 = New System.Windows.Forms.ComboBox
		Me._cboData_2 = New System.Windows.Forms.ComboBox
		Me._lblName_0 = New System.Windows.Forms.Label
		Me._lblName_1 = New System.Windows.Forms.Label
		Me._lblName_2 = New System.Windows.Forms.Label
		Me.DlgOpen = New System.Windows.Forms.OpenFileDialog
		Me.DlgSave = New System.Windows.Forms.SaveFileDialog
		Me.DlgFont = New System.Windows.Forms.FontDialog
		Me.DlgColor = New System.Windows.Forms.ColorDialog
		Me.DlgPrint = New System.Windows.Forms.PrintDialog
		Me.cboData = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.cmdExecute = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.lblName = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Frame.SuspendLayout()
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		CType(Me.cboData, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Text = "Add New Device"
		Me.ClientSize = New System.Drawing.Size(367, 182)
		Me.Location = New System.Drawing.Point(174, 235)
		Me.Icon = CType(resources.GetObject("AddDeviceFrm.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "AddDeviceFrm"
		Me._cboData_3.Size = New System.Drawing.Size(89, 20)
		Me._cboData_3.Location = New System.Drawing.Point(384, 300)
		Me._cboData_3.TabIndex = 10
		Me._cboData_3.Text = "InfDirectory"
		Me._cboData_3.Visible = False
		Me._cboData_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboData_3.CausesValidation = True
		Me._cboData_3.Enabled = True
		Me._cboData_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboData_3.IntegralHeight = True
		Me._cboData_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboData_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboData_3.Sorted = False
		Me._cboData_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
		Me._cboData_3.TabStop = True
		Me._cboData_3.Name = "_cboData_3"
		Me.filList.Size = New System.Drawing.Size(321, 186)
		Me.filList.Location = New System.Drawing.Point(16, 188)
		Me.filList.TabIndex = 9
		Me.filList.Visible = False
		Me.filList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.filList.Archive = True
		Me.filList.BackColor = System.Drawing.SystemColors.Window
		Me.filList.CausesValidation = True
		Me.filList.Enabled = True
		Me.filList.ForeColor = System.Drawing.SystemColors.WindowText
		Me.filList.Hidden = False
		Me.filList.Cursor = System.Windows.Forms.Cursors.Default
		Me.filList.SelectionMode = System.Windows.Forms.SelectionMode.One
		Me.filList.Normal = True
		Me.filList.Pattern = "*.*"
		Me.filList.ReadOnly = True
		Me.filList.System = False
		Me.filList.TabStop = True
		Me.filList.TopIndex = 0
		Me.filList.Name = "filList"
		Me._cmdExecute_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me._cmdExecute_1.Text = "Cancel"
		Me._cmdExecute_1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdExecute_1.Size = New System.Drawing.Size(101, 33)
		Me._cmdExecute_1.Location = New System.Drawing.Point(146, 142)
		Me._cmdExecute_1.TabIndex = 8
		Me._cmdExecute_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdExecute_1.CausesValidation = True
		Me._cmdExecute_1.Enabled = True
		Me._cmdExecute_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdExecute_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdExecute_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdExecute_1.TabStop = True
		Me._cmdExecute_1.Name = "_cmdExecute_1"
		Me._cmdExecute_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me._cmdExecute_2.Text = "&Add"
		Me._cmdExecute_2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdExecute_2.Size = New System.Drawing.Size(101, 33)
		Me._cmdExecute_2.Location = New System.Drawing.Point(254, 142)
		Me._cmdExecute_2.TabIndex = 7
		Me._cmdExecute_2.BackColor = System.Drawing.SystemColors.Control
		Me._cmdExecute_2.CausesValidation = True
		Me._cmdExecute_2.Enabled = True
		Me._cmdExecute_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdExecute_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdExecute_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdExecute_2.TabStop = True
		Me._cmdExecute_2.Name = "_cmdExecute_2"
		Me.Frame.Size = New System.Drawing.Size(353, 121)
		Me.Frame.Location = New System.Drawing.Point(8, 8)
		Me.Frame.TabIndex = 0
		Me.Frame.BackColor = System.Drawing.SystemColors.Control
		Me.Frame.Enabled = True
		Me.Frame.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame.Visible = True
		Me.Frame.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame.Name = "Frame"
		Me._cboData_0.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboData_0.Size = New System.Drawing.Size(188, 23)
		Me._cboData_0.Location = New System.Drawing.Point(144, 16)
		Me._cboData_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboData_0.TabIndex = 1
		Me._cboData_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboData_0.CausesValidation = True
		Me._cboData_0.Enabled = True
		Me._cboData_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboData_0.IntegralHeight = True
		Me._cboData_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboData_0.Sorted = False
		Me._cboData_0.TabStop = True
		Me._cboData_0.Visible = True
		Me._cboData_0.Name = "_cboData_0"
		Me._cboData_1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboData_1.Size = New System.Drawing.Size(188, 23)
		Me._cboData_1.Location = New System.Drawing.Point(144, 52)
		Me._cboData_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboData_1.TabIndex = 2
		Me._cboData_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboData_1.CausesValidation = True
		Me._cboData_1.Enabled = True
		Me._cboData_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboData_1.IntegralHeight = True
		Me._cboData_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboData_1.Sorted = False
		Me._cboData_1.TabStop = True
		Me._cboData_1.Visible = True
		Me._cboData_1.Name = "_cboData_1"
		Me._cboData_2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboData_2.Size = New System.Drawing.Size(188, 23)
		Me._cboData_2.Location = New System.Drawing.Point(144, 88)
		Me._cboData_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboData_2.TabIndex = 3
		Me._cboData_2.Visible = False
		Me._cboData_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboData_2.CausesValidation = True
		Me._cboData_2.Enabled = True
		Me._cboData_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboData_2.IntegralHeight = True
		Me._cboData_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboData_2.Sorted = False
		Me._cboData_2.TabStop = True
		Me._cboData_2.Name = "_cboData_2"
		Me._lblName_0.Text = "Select Device Name :"
		Me._lblName_0.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblName_0.Size = New System.Drawing.Size(117, 15)
		Me._lblName_0.Location = New System.Drawing.Point(12, 20)
		Me._lblName_0.TabIndex = 4
		Me._lblName_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblName_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblName_0.Enabled = True
		Me._lblName_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblName_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblName_0.UseMnemonic = True
		Me._lblName_0.Visible = True
		Me._lblName_0.AutoSize = True
		Me._lblName_0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblName_0.Name = "_lblName_0"
		Me._lblName_1.Text = "Select Port Name :"
		Me._lblName_1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblName_1.Size = New System.Drawing.Size(102, 15)
		Me._lblName_1.Location = New System.Drawing.Point(12, 92)
		Me._lblName_1.TabIndex = 5
		Me._lblName_1.Visible = False
		Me._lblName_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblName_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblName_1.Enabled = True
		Me._lblName_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblName_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblName_1.UseMnemonic = True
		Me._lblName_1.AutoSize = True
		Me._lblName_1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblName_1.Name = "_lblName_1"
		Me._lblName_2.Text = "Select Device Type :"
		Me._lblName_2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblName_2.Size = New System.Drawing.Size(109, 15)
		Me._lblName_2.Location = New System.Drawing.Point(12, 56)
		Me._lblName_2.TabIndex = 6
		Me._lblName_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblName_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblName_2.Enabled = True
		Me._lblName_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblName_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblName_2.UseMnemonic = True
		Me._lblName_2.Visible = True
		Me._lblName_2.AutoSize = True
		Me._lblName_2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblName_2.Name = "_lblName_2"
		Me.Controls.Add(_cboData_3)
		Me.Controls.Add(filList)
		Me.Controls.Add(_cmdExecute_1)
		Me.Controls.Add(_cmdExecute_2)
		Me.Controls.Add(Frame)
		Me.Frame.Controls.Add(_cboData_0)
		Me.Frame.Controls.Add(_cboData_1)
		Me.Frame.Controls.Add(_cboData_2)
		Me.Frame.Controls.Add(_lblName_0)
		Me.Frame.Controls.Add(_lblName_1)
		Me.Frame.Controls.Add(_lblName_2)
		Me.cboData.SetIndex(_cboData_3, CType(3, Short))
		Me.cboData.SetIndex(_cboData_0, CType(0, Short))
		Me.cboData.SetIndex(_cboData_1, CType(1, Short))
		Me.cboData.SetIndex(_cboData_2, CType(2, Short))
		Me.cmdExecute.SetIndex(_cmdExecute_1, CType(1, Short))
		Me.cmdExecute.SetIndex(_cmdExecute_2, CType(2, Short))
		Me.lblName.SetIndex(_lblName_0, CType(0, Short))
		Me.lblName.SetIndex(_lblName_1, CType(1, Short))
		Me.lblName.SetIndex(_lblName_2, CType(2, Short))
		CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cboData, System.ComponentModel.ISupportInitialize).EndInit()
		Frame.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
