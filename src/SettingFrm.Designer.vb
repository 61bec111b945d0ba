<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SettingFrm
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
	Public WithEvents _cmdExecute_0 As System.Windows.Forms.Button
	Public WithEvents _lblName_0 As System.Windows.Forms.Label
	Public WithEvents _FrameName_0 As System.Windows.Forms.GroupBox
	Public WithEvents _cmdExecute_1 As System.Windows.Forms.Button
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents _cboData_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cboData_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cboData_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cboData_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cboData_4 As System.Windows.Forms.ComboBox
	Public WithEvents _cboData_5 As System.Windows.Forms.ComboBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _lblName_1 As System.Windows.Forms.Label
	Public WithEvents _lblName_2 As System.Windows.Forms.Label
	Public WithEvents _lblName_3 As System.Windows.Forms.Label
	Public WithEvents _lblName_4 As System.Windows.Forms.Label
	Public WithEvents _lblName_5 As System.Windows.Forms.Label
	Public WithEvents _lblName_6 As System.Windows.Forms.Label
	Public WithEvents _FrameName_1 As System.Windows.Forms.GroupBox
	Public WithEvents _txtData_6 As System.Windows.Forms.TextBox
	Public WithEvents _txtData_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtData_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtData_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtData_3 As System.Windows.Forms.TextBox
	Public WithEvents _lblName_18 As System.Windows.Forms.Label
	Public WithEvents _lblName_17 As System.Windows.Forms.Label
	Public WithEvents _lblName_7 As System.Windows.Forms.Label
	Public WithEvents _lblName_8 As System.Windows.Forms.Label
	Public WithEvents _lblName_9 As System.Windows.Forms.Label
	Public WithEvents _lblName_11 As System.Windows.Forms.Label
	Public WithEvents _lblName_10 As System.Windows.Forms.Label
	Public WithEvents _lblName_12 As System.Windows.Forms.Label
	Public WithEvents _FrameName_2 As System.Windows.Forms.GroupBox
	Public WithEvents _cboData_6 As System.Windows.Forms.ComboBox
	Public WithEvents _cboData_7 As System.Windows.Forms.ComboBox
	Public WithEvents _txtData_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtData_5 As System.Windows.Forms.TextBox
	Public WithEvents _lblName_13 As System.Windows.Forms.Label
	Public WithEvents _lblName_14 As System.Windows.Forms.Label
	Public WithEvents _lblName_15 As System.Windows.Forms.Label
	Public WithEvents _lblName_16 As System.Windows.Forms.Label
	Public WithEvents _FrameName_3 As System.Windows.Forms.GroupBox
	Public WithEvents FrameName As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents cboData As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents chkData As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents cmdExecute As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents lblName As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtData As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents VFD As AxOposLineDisplay_CCO.AxOPOSLineDisplay
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingFrm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._cmdExecute_0 = New System.Windows.Forms.Button
        Me._FrameName_0 = New System.Windows.Forms.GroupBox
        Me._lblName_0 = New System.Windows.Forms.Label
        Me._cmdExecute_1 = New System.Windows.Forms.Button
        Me._FrameName_1 = New System.Windows.Forms.GroupBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me._cboData_0 = New System.Windows.Forms.ComboBox
        Me._cboData_1 = New System.Windows.Forms.ComboBox
        Me._cboData_2 = New System.Windows.Forms.ComboBox
        Me._cboData_3 = New System.Windows.Forms.ComboBox
        Me._cboData_4 = New System.Windows.Forms.ComboBox
        Me._cboData_5 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me._lblName_1 = New System.Windows.Forms.Label
        Me._lblName_2 = New System.Windows.Forms.Label
        Me._lblName_3 = New System.Windows.Forms.Label
        Me._lblName_4 = New System.Windows.Forms.Label
        Me._lblName_5 = New System.Windows.Forms.Label
        Me._lblName_6 = New System.Windows.Forms.Label
        Me._FrameName_2 = New System.Windows.Forms.GroupBox
        Me._txtData_6 = New System.Windows.Forms.TextBox
        Me._txtData_0 = New System.Windows.Forms.TextBox
        Me._txtData_1 = New System.Windows.Forms.TextBox
        Me._txtData_2 = New System.Windows.Forms.TextBox
        Me._txtData_3 = New System.Windows.Forms.TextBox
        Me._lblName_18 = New System.Windows.Forms.Label
        Me._lblName_17 = New System.Windows.Forms.Label
        Me._lblName_7 = New System.Windows.Forms.Label
        Me._lblName_8 = New System.Windows.Forms.Label
        Me._lblName_9 = New System.Windows.Forms.Label
        Me._lblName_11 = New System.Windows.Forms.Label
        Me._lblName_10 = New System.Windows.Forms.Label
        Me._lblName_12 = New System.Windows.Forms.Label
        Me._FrameName_3 = New System.Windows.Forms.GroupBox
        Me._lblName_20 = New System.Windows.Forms.Label
        Me._txtData_10 = New System.Windows.Forms.TextBox
        Me._lblName_19 = New System.Windows.Forms.Label
        Me._txtData_9 = New System.Windows.Forms.TextBox
        Me._lblName_13 = New System.Windows.Forms.Label
        Me._lblName_14 = New System.Windows.Forms.Label
        Me._lblName_15 = New System.Windows.Forms.Label
        Me._lblName_16 = New System.Windows.Forms.Label
        Me._txtData_7 = New System.Windows.Forms.TextBox
        Me._txtData_4 = New System.Windows.Forms.TextBox
        Me._txtData_5 = New System.Windows.Forms.TextBox
        Me._txtData_8 = New System.Windows.Forms.TextBox
        Me._cboData_6 = New System.Windows.Forms.ComboBox
        Me._cboData_7 = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.VFD = New AxOposLineDisplay_CCO.AxOPOSLineDisplay
        Me.FrameName = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.cboData = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cmdExecute = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblName = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtData = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.btnCheckDrawer = New System.Windows.Forms.Button
        Me._FrameName_0.SuspendLayout()
        Me._FrameName_1.SuspendLayout()
        Me._FrameName_2.SuspendLayout()
        Me._FrameName_3.SuspendLayout()
        CType(Me.VFD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrameName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_cmdExecute_0
        '
        Me._cmdExecute_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_0, CType(0, Short))
        Me._cmdExecute_0.Location = New System.Drawing.Point(418, 376)
        Me._cmdExecute_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._cmdExecute_0.Name = "_cmdExecute_0"
        Me._cmdExecute_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_0.Size = New System.Drawing.Size(101, 32)
        Me._cmdExecute_0.TabIndex = 36
        Me._cmdExecute_0.Text = "Device &Test"
        Me._cmdExecute_0.UseVisualStyleBackColor = False
        '
        '_FrameName_0
        '
        Me._FrameName_0.BackColor = System.Drawing.SystemColors.Control
        Me._FrameName_0.Controls.Add(Me._lblName_0)
        Me._FrameName_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FrameName_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameName.SetIndex(Me._FrameName_0, CType(0, Short))
        Me._FrameName_0.Location = New System.Drawing.Point(8, 12)
        Me._FrameName_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._FrameName_0.Name = "_FrameName_0"
        Me._FrameName_0.Padding = New System.Windows.Forms.Padding(0)
        Me._FrameName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FrameName_0.Size = New System.Drawing.Size(346, 55)
        Me._FrameName_0.TabIndex = 34
        Me._FrameName_0.TabStop = False
        Me._FrameName_0.Text = "Device Name"
        '
        '_lblName_0
        '
        Me._lblName_0.BackColor = System.Drawing.Color.Transparent
        Me._lblName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_0.ForeColor = System.Drawing.Color.Red
        Me.lblName.SetIndex(Me._lblName_0, CType(0, Short))
        Me._lblName_0.Location = New System.Drawing.Point(21, 24)
        Me._lblName_0.Name = "_lblName_0"
        Me._lblName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_0.Size = New System.Drawing.Size(256, 52)
        Me._lblName_0.TabIndex = 35
        Me._lblName_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_cmdExecute_1
        '
        Me._cmdExecute_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_1, CType(1, Short))
        Me._cmdExecute_1.Location = New System.Drawing.Point(533, 376)
        Me._cmdExecute_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._cmdExecute_1.Name = "_cmdExecute_1"
        Me._cmdExecute_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_1.Size = New System.Drawing.Size(101, 32)
        Me._cmdExecute_1.TabIndex = 33
        Me._cmdExecute_1.Text = "&Ok"
        Me._cmdExecute_1.UseVisualStyleBackColor = False
        '
        '_FrameName_1
        '
        Me._FrameName_1.BackColor = System.Drawing.SystemColors.Control
        Me._FrameName_1.Controls.Add(Me.Text1)
        Me._FrameName_1.Controls.Add(Me._cboData_0)
        Me._FrameName_1.Controls.Add(Me._cboData_1)
        Me._FrameName_1.Controls.Add(Me._cboData_2)
        Me._FrameName_1.Controls.Add(Me._cboData_3)
        Me._FrameName_1.Controls.Add(Me._cboData_4)
        Me._FrameName_1.Controls.Add(Me._cboData_5)
        Me._FrameName_1.Controls.Add(Me.Label1)
        Me._FrameName_1.Controls.Add(Me._lblName_1)
        Me._FrameName_1.Controls.Add(Me._lblName_2)
        Me._FrameName_1.Controls.Add(Me._lblName_3)
        Me._FrameName_1.Controls.Add(Me._lblName_4)
        Me._FrameName_1.Controls.Add(Me._lblName_5)
        Me._FrameName_1.Controls.Add(Me._lblName_6)
        Me._FrameName_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameName.SetIndex(Me._FrameName_1, CType(1, Short))
        Me._FrameName_1.Location = New System.Drawing.Point(360, 14)
        Me._FrameName_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._FrameName_1.Name = "_FrameName_1"
        Me._FrameName_1.Padding = New System.Windows.Forms.Padding(0)
        Me._FrameName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FrameName_1.Size = New System.Drawing.Size(274, 227)
        Me._FrameName_1.TabIndex = 20
        Me._FrameName_1.TabStop = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(156, 23)
        Me.Text1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(105, 25)
        Me.Text1.TabIndex = 41
        Me.Text1.Text = "192.168.10.10"
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_cboData_0
        '
        Me._cboData_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboData_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboData_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboData_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboData.SetIndex(Me._cboData_0, CType(0, Short))
        Me._cboData_0.Location = New System.Drawing.Point(156, 51)
        Me._cboData_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._cboData_0.Name = "_cboData_0"
        Me._cboData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboData_0.Size = New System.Drawing.Size(105, 25)
        Me._cboData_0.TabIndex = 26
        Me._cboData_0.Text = "cboData"
        '
        '_cboData_1
        '
        Me._cboData_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboData_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboData_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboData_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboData.SetIndex(Me._cboData_1, CType(1, Short))
        Me._cboData_1.Location = New System.Drawing.Point(156, 135)
        Me._cboData_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._cboData_1.Name = "_cboData_1"
        Me._cboData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboData_1.Size = New System.Drawing.Size(105, 25)
        Me._cboData_1.TabIndex = 25
        Me._cboData_1.Text = "cboData"
        '
        '_cboData_2
        '
        Me._cboData_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboData_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboData_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboData_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboData.SetIndex(Me._cboData_2, CType(2, Short))
        Me._cboData_2.Location = New System.Drawing.Point(156, 79)
        Me._cboData_2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._cboData_2.Name = "_cboData_2"
        Me._cboData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboData_2.Size = New System.Drawing.Size(105, 25)
        Me._cboData_2.TabIndex = 24
        Me._cboData_2.Text = "cboData"
        '
        '_cboData_3
        '
        Me._cboData_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboData_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboData_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboData_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboData.SetIndex(Me._cboData_3, CType(3, Short))
        Me._cboData_3.Location = New System.Drawing.Point(156, 163)
        Me._cboData_3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._cboData_3.Name = "_cboData_3"
        Me._cboData_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboData_3.Size = New System.Drawing.Size(105, 25)
        Me._cboData_3.TabIndex = 23
        Me._cboData_3.Text = "cboData"
        '
        '_cboData_4
        '
        Me._cboData_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboData_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboData_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboData_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboData.SetIndex(Me._cboData_4, CType(4, Short))
        Me._cboData_4.Location = New System.Drawing.Point(156, 107)
        Me._cboData_4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._cboData_4.Name = "_cboData_4"
        Me._cboData_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboData_4.Size = New System.Drawing.Size(105, 25)
        Me._cboData_4.TabIndex = 22
        Me._cboData_4.Text = "cboData"
        '
        '_cboData_5
        '
        Me._cboData_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboData_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboData_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboData_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboData.SetIndex(Me._cboData_5, CType(5, Short))
        Me._cboData_5.Location = New System.Drawing.Point(156, 191)
        Me._cboData_5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._cboData_5.Name = "_cboData_5"
        Me._cboData_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboData_5.Size = New System.Drawing.Size(105, 25)
        Me._cboData_5.TabIndex = 21
        Me._cboData_5.Text = "cboData"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(17, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(124, 17)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "TCP / IP :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_1
        '
        Me._lblName_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_1, CType(1, Short))
        Me._lblName_1.Location = New System.Drawing.Point(17, 54)
        Me._lblName_1.Name = "_lblName_1"
        Me._lblName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_1.Size = New System.Drawing.Size(124, 17)
        Me._lblName_1.TabIndex = 32
        Me._lblName_1.Text = "Port :"
        Me._lblName_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_2
        '
        Me._lblName_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_2, CType(2, Short))
        Me._lblName_2.Location = New System.Drawing.Point(17, 138)
        Me._lblName_2.Name = "_lblName_2"
        Me._lblName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_2.Size = New System.Drawing.Size(124, 17)
        Me._lblName_2.TabIndex = 31
        Me._lblName_2.Text = "BaudRate :"
        Me._lblName_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_3
        '
        Me._lblName_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_3, CType(3, Short))
        Me._lblName_3.Location = New System.Drawing.Point(17, 82)
        Me._lblName_3.Name = "_lblName_3"
        Me._lblName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_3.Size = New System.Drawing.Size(124, 17)
        Me._lblName_3.TabIndex = 30
        Me._lblName_3.Text = "Bit Length :"
        Me._lblName_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_4
        '
        Me._lblName_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_4, CType(4, Short))
        Me._lblName_4.Location = New System.Drawing.Point(17, 166)
        Me._lblName_4.Name = "_lblName_4"
        Me._lblName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_4.Size = New System.Drawing.Size(124, 17)
        Me._lblName_4.TabIndex = 29
        Me._lblName_4.Text = "Parity :"
        Me._lblName_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_5
        '
        Me._lblName_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_5, CType(5, Short))
        Me._lblName_5.Location = New System.Drawing.Point(17, 110)
        Me._lblName_5.Name = "_lblName_5"
        Me._lblName_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_5.Size = New System.Drawing.Size(124, 17)
        Me._lblName_5.TabIndex = 28
        Me._lblName_5.Text = "StopBit :"
        Me._lblName_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_6
        '
        Me._lblName_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_6, CType(6, Short))
        Me._lblName_6.Location = New System.Drawing.Point(17, 194)
        Me._lblName_6.Name = "_lblName_6"
        Me._lblName_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_6.Size = New System.Drawing.Size(124, 19)
        Me._lblName_6.TabIndex = 27
        Me._lblName_6.Text = "Handshake :"
        Me._lblName_6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_FrameName_2
        '
        Me._FrameName_2.BackColor = System.Drawing.SystemColors.Control
        Me._FrameName_2.Controls.Add(Me._txtData_6)
        Me._FrameName_2.Controls.Add(Me._txtData_0)
        Me._FrameName_2.Controls.Add(Me._txtData_1)
        Me._FrameName_2.Controls.Add(Me._txtData_2)
        Me._FrameName_2.Controls.Add(Me._txtData_3)
        Me._FrameName_2.Controls.Add(Me._lblName_18)
        Me._FrameName_2.Controls.Add(Me._lblName_17)
        Me._FrameName_2.Controls.Add(Me._lblName_7)
        Me._FrameName_2.Controls.Add(Me._lblName_8)
        Me._FrameName_2.Controls.Add(Me._lblName_9)
        Me._FrameName_2.Controls.Add(Me._lblName_11)
        Me._FrameName_2.Controls.Add(Me._lblName_10)
        Me._FrameName_2.Controls.Add(Me._lblName_12)
        Me._FrameName_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameName.SetIndex(Me._FrameName_2, CType(2, Short))
        Me._FrameName_2.Location = New System.Drawing.Point(8, 68)
        Me._FrameName_2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._FrameName_2.Name = "_FrameName_2"
        Me._FrameName_2.Padding = New System.Windows.Forms.Padding(0)
        Me._FrameName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FrameName_2.Size = New System.Drawing.Size(346, 173)
        Me._FrameName_2.TabIndex = 9
        Me._FrameName_2.TabStop = False
        '
        '_txtData_6
        '
        Me._txtData_6.AcceptsReturn = True
        Me._txtData_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_6, CType(6, Short))
        Me._txtData_6.Location = New System.Drawing.Point(184, 132)
        Me._txtData_6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_6.MaxLength = 0
        Me._txtData_6.Name = "_txtData_6"
        Me._txtData_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_6.Size = New System.Drawing.Size(77, 25)
        Me._txtData_6.TabIndex = 37
        Me._txtData_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtData_0
        '
        Me._txtData_0.AcceptsReturn = True
        Me._txtData_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_0, CType(0, Short))
        Me._txtData_0.Location = New System.Drawing.Point(184, 20)
        Me._txtData_0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_0.MaxLength = 0
        Me._txtData_0.Name = "_txtData_0"
        Me._txtData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_0.Size = New System.Drawing.Size(77, 25)
        Me._txtData_0.TabIndex = 13
        Me._txtData_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtData_1
        '
        Me._txtData_1.AcceptsReturn = True
        Me._txtData_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_1, CType(1, Short))
        Me._txtData_1.Location = New System.Drawing.Point(184, 48)
        Me._txtData_1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_1.MaxLength = 0
        Me._txtData_1.Name = "_txtData_1"
        Me._txtData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_1.Size = New System.Drawing.Size(77, 25)
        Me._txtData_1.TabIndex = 12
        Me._txtData_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtData_2
        '
        Me._txtData_2.AcceptsReturn = True
        Me._txtData_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_2, CType(2, Short))
        Me._txtData_2.Location = New System.Drawing.Point(184, 76)
        Me._txtData_2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_2.MaxLength = 0
        Me._txtData_2.Name = "_txtData_2"
        Me._txtData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_2.Size = New System.Drawing.Size(77, 25)
        Me._txtData_2.TabIndex = 11
        Me._txtData_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_txtData_3
        '
        Me._txtData_3.AcceptsReturn = True
        Me._txtData_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_3, CType(3, Short))
        Me._txtData_3.Location = New System.Drawing.Point(184, 104)
        Me._txtData_3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_3.MaxLength = 0
        Me._txtData_3.Name = "_txtData_3"
        Me._txtData_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_3.Size = New System.Drawing.Size(77, 25)
        Me._txtData_3.TabIndex = 10
        Me._txtData_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_lblName_18
        '
        Me._lblName_18.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_18, CType(18, Short))
        Me._lblName_18.Location = New System.Drawing.Point(11, 138)
        Me._lblName_18.Name = "_lblName_18"
        Me._lblName_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_18.Size = New System.Drawing.Size(167, 17)
        Me._lblName_18.TabIndex = 39
        Me._lblName_18.Text = "Image Sleep Time :"
        Me._lblName_18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_17
        '
        Me._lblName_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_17, CType(17, Short))
        Me._lblName_17.Location = New System.Drawing.Point(270, 136)
        Me._lblName_17.Name = "_lblName_17"
        Me._lblName_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_17.Size = New System.Drawing.Size(60, 17)
        Me._lblName_17.TabIndex = 38
        Me._lblName_17.Text = "msec"
        Me._lblName_17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_lblName_7
        '
        Me._lblName_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_7, CType(7, Short))
        Me._lblName_7.Location = New System.Drawing.Point(11, 26)
        Me._lblName_7.Name = "_lblName_7"
        Me._lblName_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_7.Size = New System.Drawing.Size(167, 17)
        Me._lblName_7.TabIndex = 19
        Me._lblName_7.Text = "InputBuf :"
        Me._lblName_7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_8
        '
        Me._lblName_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_8, CType(8, Short))
        Me._lblName_8.Location = New System.Drawing.Point(11, 54)
        Me._lblName_8.Name = "_lblName_8"
        Me._lblName_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_8.Size = New System.Drawing.Size(167, 17)
        Me._lblName_8.TabIndex = 18
        Me._lblName_8.Text = "OutputBuf :"
        Me._lblName_8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_9
        '
        Me._lblName_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_9, CType(9, Short))
        Me._lblName_9.Location = New System.Drawing.Point(11, 82)
        Me._lblName_9.Name = "_lblName_9"
        Me._lblName_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_9.Size = New System.Drawing.Size(167, 17)
        Me._lblName_9.TabIndex = 17
        Me._lblName_9.Text = "Input Sleep Time :"
        Me._lblName_9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_11
        '
        Me._lblName_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_11, CType(11, Short))
        Me._lblName_11.Location = New System.Drawing.Point(270, 80)
        Me._lblName_11.Name = "_lblName_11"
        Me._lblName_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_11.Size = New System.Drawing.Size(60, 17)
        Me._lblName_11.TabIndex = 16
        Me._lblName_11.Text = "msec"
        Me._lblName_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_lblName_10
        '
        Me._lblName_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_10, CType(10, Short))
        Me._lblName_10.Location = New System.Drawing.Point(11, 110)
        Me._lblName_10.Name = "_lblName_10"
        Me._lblName_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_10.Size = New System.Drawing.Size(167, 19)
        Me._lblName_10.TabIndex = 15
        Me._lblName_10.Text = "Output Interval Time :"
        Me._lblName_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_12
        '
        Me._lblName_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_12, CType(12, Short))
        Me._lblName_12.Location = New System.Drawing.Point(270, 108)
        Me._lblName_12.Name = "_lblName_12"
        Me._lblName_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_12.Size = New System.Drawing.Size(60, 17)
        Me._lblName_12.TabIndex = 14
        Me._lblName_12.Text = "msec"
        Me._lblName_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_FrameName_3
        '
        Me._FrameName_3.BackColor = System.Drawing.SystemColors.Control
        Me._FrameName_3.Controls.Add(Me._lblName_20)
        Me._FrameName_3.Controls.Add(Me._txtData_10)
        Me._FrameName_3.Controls.Add(Me._lblName_19)
        Me._FrameName_3.Controls.Add(Me._txtData_9)
        Me._FrameName_3.Controls.Add(Me._lblName_13)
        Me._FrameName_3.Controls.Add(Me._lblName_14)
        Me._FrameName_3.Controls.Add(Me._lblName_15)
        Me._FrameName_3.Controls.Add(Me._lblName_16)
        Me._FrameName_3.Controls.Add(Me._txtData_7)
        Me._FrameName_3.Controls.Add(Me._txtData_4)
        Me._FrameName_3.Controls.Add(Me._txtData_5)
        Me._FrameName_3.Controls.Add(Me._txtData_8)
        Me._FrameName_3.Controls.Add(Me._cboData_6)
        Me._FrameName_3.Controls.Add(Me._cboData_7)
        Me._FrameName_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._FrameName_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameName.SetIndex(Me._FrameName_3, CType(3, Short))
        Me._FrameName_3.Location = New System.Drawing.Point(10, 245)
        Me._FrameName_3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._FrameName_3.Name = "_FrameName_3"
        Me._FrameName_3.Padding = New System.Windows.Forms.Padding(0)
        Me._FrameName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._FrameName_3.Size = New System.Drawing.Size(624, 116)
        Me._FrameName_3.TabIndex = 0
        Me._FrameName_3.TabStop = False
        Me._FrameName_3.Text = "CashDrawer Settings"
        '
        '_lblName_20
        '
        Me._lblName_20.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblName_20.Location = New System.Drawing.Point(333, 81)
        Me._lblName_20.Name = "_lblName_20"
        Me._lblName_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_20.Size = New System.Drawing.Size(167, 17)
        Me._lblName_20.TabIndex = 18
        Me._lblName_20.Text = "LABEL008"
        Me._lblName_20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_txtData_10
        '
        Me._txtData_10.AcceptsReturn = True
        Me._txtData_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_10, CType(10, Short))
        Me._txtData_10.Location = New System.Drawing.Point(506, 78)
        Me._txtData_10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_10.MaxLength = 0
        Me._txtData_10.Name = "_txtData_10"
        Me._txtData_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_10.Size = New System.Drawing.Size(105, 25)
        Me._txtData_10.TabIndex = 17
        Me._txtData_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_lblName_19
        '
        Me._lblName_19.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblName_19.Location = New System.Drawing.Point(11, 81)
        Me._lblName_19.Name = "_lblName_19"
        Me._lblName_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_19.Size = New System.Drawing.Size(167, 17)
        Me._lblName_19.TabIndex = 16
        Me._lblName_19.Text = "LABEL007"
        Me._lblName_19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_txtData_9
        '
        Me._txtData_9.AcceptsReturn = True
        Me._txtData_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_9, CType(9, Short))
        Me._txtData_9.Location = New System.Drawing.Point(184, 77)
        Me._txtData_9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_9.MaxLength = 0
        Me._txtData_9.Name = "_txtData_9"
        Me._txtData_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_9.Size = New System.Drawing.Size(89, 25)
        Me._txtData_9.TabIndex = 15
        Me._txtData_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_lblName_13
        '
        Me._lblName_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_13, CType(13, Short))
        Me._lblName_13.Location = New System.Drawing.Point(11, 22)
        Me._lblName_13.Name = "_lblName_13"
        Me._lblName_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_13.Size = New System.Drawing.Size(167, 17)
        Me._lblName_13.TabIndex = 8
        Me._lblName_13.Text = "Open Level :"
        Me._lblName_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblName_14
        '
        Me._lblName_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_14, CType(14, Short))
        Me._lblName_14.Location = New System.Drawing.Point(333, 24)
        Me._lblName_14.Name = "_lblName_14"
        Me._lblName_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_14.Size = New System.Drawing.Size(167, 17)
        Me._lblName_14.TabIndex = 7
        Me._lblName_14.Text = "Pin No :"
        Me._lblName_14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_lblName_15
        '
        Me._lblName_15.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_15, CType(15, Short))
        Me._lblName_15.Location = New System.Drawing.Point(11, 52)
        Me._lblName_15.Name = "_lblName_15"
        Me._lblName_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_15.Size = New System.Drawing.Size(167, 17)
        Me._lblName_15.TabIndex = 6
        Me._lblName_15.Text = "Pulse ON Time :"
        Me._lblName_15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblName_16
        '
        Me._lblName_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_16, CType(16, Short))
        Me._lblName_16.Location = New System.Drawing.Point(333, 52)
        Me._lblName_16.Name = "_lblName_16"
        Me._lblName_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_16.Size = New System.Drawing.Size(167, 17)
        Me._lblName_16.TabIndex = 5
        Me._lblName_16.Text = "Pulse OFF Time :"
        Me._lblName_16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_txtData_7
        '
        Me._txtData_7.AcceptsReturn = True
        Me._txtData_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_7, CType(7, Short))
        Me._txtData_7.Location = New System.Drawing.Point(184, 20)
        Me._txtData_7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_7.MaxLength = 0
        Me._txtData_7.Name = "_txtData_7"
        Me._txtData_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_7.Size = New System.Drawing.Size(89, 25)
        Me._txtData_7.TabIndex = 13
        Me._txtData_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._txtData_7.Visible = False
        '
        '_txtData_4
        '
        Me._txtData_4.AcceptsReturn = True
        Me._txtData_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_4, CType(4, Short))
        Me._txtData_4.Location = New System.Drawing.Point(184, 48)
        Me._txtData_4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_4.MaxLength = 0
        Me._txtData_4.Name = "_txtData_4"
        Me._txtData_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_4.Size = New System.Drawing.Size(89, 25)
        Me._txtData_4.TabIndex = 2
        Me._txtData_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtData_5
        '
        Me._txtData_5.AcceptsReturn = True
        Me._txtData_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_5, CType(5, Short))
        Me._txtData_5.Location = New System.Drawing.Point(506, 49)
        Me._txtData_5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_5.MaxLength = 0
        Me._txtData_5.Name = "_txtData_5"
        Me._txtData_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_5.Size = New System.Drawing.Size(105, 25)
        Me._txtData_5.TabIndex = 1
        Me._txtData_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_txtData_8
        '
        Me._txtData_8.AcceptsReturn = True
        Me._txtData_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtData_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtData_8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtData_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.SetIndex(Me._txtData_8, CType(8, Short))
        Me._txtData_8.Location = New System.Drawing.Point(506, 20)
        Me._txtData_8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._txtData_8.MaxLength = 0
        Me._txtData_8.Name = "_txtData_8"
        Me._txtData_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtData_8.Size = New System.Drawing.Size(105, 25)
        Me._txtData_8.TabIndex = 14
        Me._txtData_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._txtData_8.Visible = False
        '
        '_cboData_6
        '
        Me._cboData_6.BackColor = System.Drawing.SystemColors.Window
        Me._cboData_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboData_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboData_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboData.SetIndex(Me._cboData_6, CType(6, Short))
        Me._cboData_6.Location = New System.Drawing.Point(184, 20)
        Me._cboData_6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._cboData_6.Name = "_cboData_6"
        Me._cboData_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboData_6.Size = New System.Drawing.Size(89, 25)
        Me._cboData_6.TabIndex = 4
        Me._cboData_6.Text = "cboData"
        '
        '_cboData_7
        '
        Me._cboData_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboData_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboData_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboData_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboData.SetIndex(Me._cboData_7, CType(7, Short))
        Me._cboData_7.Location = New System.Drawing.Point(506, 20)
        Me._cboData_7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me._cboData_7.Name = "_cboData_7"
        Me._cboData_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboData_7.Size = New System.Drawing.Size(105, 25)
        Me._cboData_7.TabIndex = 3
        Me._cboData_7.Text = "cboData"
        '
        'VFD
        '
        Me.VFD.Enabled = True
        Me.VFD.Location = New System.Drawing.Point(8, 378)
        Me.VFD.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.VFD.Name = "VFD"
        Me.VFD.OcxState = CType(resources.GetObject("VFD.OcxState"), System.Windows.Forms.AxHost.State)
        Me.VFD.Size = New System.Drawing.Size(178, 227)
        Me.VFD.TabIndex = 40
        '
        'btnCheckDrawer
        '
        Me.btnCheckDrawer.Location = New System.Drawing.Point(215, 378)
        Me.btnCheckDrawer.Name = "btnCheckDrawer"
        Me.btnCheckDrawer.Size = New System.Drawing.Size(186, 32)
        Me.btnCheckDrawer.TabIndex = 41
        Me.btnCheckDrawer.Text = "CheckDrawer(unknown)"
        Me.btnCheckDrawer.UseVisualStyleBackColor = True
        Me.btnCheckDrawer.Visible = False
        '
        'SettingFrm
        '
        Me.AcceptButton = Me._cmdExecute_0
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(646, 420)
        Me.Controls.Add(Me.btnCheckDrawer)
        Me.Controls.Add(Me._cmdExecute_1)
        Me.Controls.Add(Me._cmdExecute_0)
        Me.Controls.Add(Me._FrameName_0)
        Me.Controls.Add(Me._FrameName_1)
        Me.Controls.Add(Me._FrameName_2)
        Me.Controls.Add(Me._FrameName_3)
        Me.Controls.Add(Me.VFD)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(352, 200)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form1"
        Me._FrameName_0.ResumeLayout(False)
        Me._FrameName_1.ResumeLayout(False)
        Me._FrameName_1.PerformLayout()
        Me._FrameName_2.ResumeLayout(False)
        Me._FrameName_2.PerformLayout()
        Me._FrameName_3.ResumeLayout(False)
        Me._FrameName_3.PerformLayout()
        CType(Me.VFD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FrameName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents _txtData_7 As System.Windows.Forms.TextBox
    Public WithEvents _txtData_8 As System.Windows.Forms.TextBox
    Public WithEvents _lblName_20 As System.Windows.Forms.Label
    Public WithEvents _txtData_10 As System.Windows.Forms.TextBox
    Public WithEvents _lblName_19 As System.Windows.Forms.Label
    Public WithEvents _txtData_9 As System.Windows.Forms.TextBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnCheckDrawer As System.Windows.Forms.Button
#End Region
End Class
