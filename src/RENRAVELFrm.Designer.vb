<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RENRAVELFrm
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
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	Public WithEvents _cmdExecute_9 As System.Windows.Forms.Button
	Public WithEvents _cmdExecute_8 As System.Windows.Forms.Button
	Public WithEvents cboLDN As System.Windows.Forms.ComboBox
	Public WithEvents _cmdExecute_4 As System.Windows.Forms.Button
	Public WithEvents _cmdExecute_5 As System.Windows.Forms.Button
	Public WithEvents _cmdExecute_6 As System.Windows.Forms.Button
	Public WithEvents _lblName_2 As System.Windows.Forms.Label
	Public WithEvents _Frame_2 As System.Windows.Forms.GroupBox
	Public WithEvents _lblName_5 As System.Windows.Forms.Label
	Public WithEvents _lblData_4 As System.Windows.Forms.Label
	Public WithEvents _lblName_4 As System.Windows.Forms.Label
	Public WithEvents _lblData_3 As System.Windows.Forms.Label
	Public WithEvents _lblData_2 As System.Windows.Forms.Label
	Public WithEvents _lblName_3 As System.Windows.Forms.Label
	Public WithEvents _lblName_0 As System.Windows.Forms.Label
	Public WithEvents _lblName_1 As System.Windows.Forms.Label
	Public WithEvents _lblData_0 As System.Windows.Forms.Label
	Public WithEvents _lblData_1 As System.Windows.Forms.Label
	Public WithEvents _Frame_1 As System.Windows.Forms.GroupBox
	Public WithEvents _cmdExecute_2 As System.Windows.Forms.Button
	Public WithEvents _cmdExecute_7 As System.Windows.Forms.Button
	Public WithEvents _cmdExecute_0 As System.Windows.Forms.Button
	Public WithEvents _cmdExecute_1 As System.Windows.Forms.Button
	Public WithEvents _cmdExecute_3 As System.Windows.Forms.Button
	Public WithEvents _Frame_0 As System.Windows.Forms.GroupBox
	Public WithEvents _lblCopyright_1 As System.Windows.Forms.Label
	Public WithEvents _lblCopyright_2 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents TreeView As System.Windows.Forms.TreeView
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Frame As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents cmdExecute As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents lblCopyright As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblData As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblName As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RENRAVELFrm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me._cmdExecute_9 = New System.Windows.Forms.Button
        Me._cmdExecute_8 = New System.Windows.Forms.Button
        Me._Frame_2 = New System.Windows.Forms.GroupBox
        Me.cboLDN = New System.Windows.Forms.ComboBox
        Me._cmdExecute_4 = New System.Windows.Forms.Button
        Me._cmdExecute_5 = New System.Windows.Forms.Button
        Me._cmdExecute_6 = New System.Windows.Forms.Button
        Me._lblName_2 = New System.Windows.Forms.Label
        Me._Frame_1 = New System.Windows.Forms.GroupBox
        Me._lblName_5 = New System.Windows.Forms.Label
        Me._lblData_4 = New System.Windows.Forms.Label
        Me._lblName_4 = New System.Windows.Forms.Label
        Me._lblData_3 = New System.Windows.Forms.Label
        Me._lblData_2 = New System.Windows.Forms.Label
        Me._lblName_3 = New System.Windows.Forms.Label
        Me._lblName_0 = New System.Windows.Forms.Label
        Me._lblName_1 = New System.Windows.Forms.Label
        Me._lblData_0 = New System.Windows.Forms.Label
        Me._lblData_1 = New System.Windows.Forms.Label
        Me._Frame_0 = New System.Windows.Forms.GroupBox
        Me._cmdExecute_2 = New System.Windows.Forms.Button
        Me._cmdExecute_7 = New System.Windows.Forms.Button
        Me._cmdExecute_0 = New System.Windows.Forms.Button
        Me._cmdExecute_1 = New System.Windows.Forms.Button
        Me._cmdExecute_3 = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._lblCopyright_1 = New System.Windows.Forms.Label
        Me._lblCopyright_2 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.TreeView = New System.Windows.Forms.TreeView
        Me.Image2 = New System.Windows.Forms.PictureBox
        Me.Frame = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.cmdExecute = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.lblCopyright = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblData = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblName = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me._Frame_2.SuspendLayout()
        Me._Frame_1.SuspendLayout()
        Me._Frame_0.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCopyright, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "PRT.png")
        Me.ImageList1.Images.SetKeyName(1, "cashdrawer.png")
        Me.ImageList1.Images.SetKeyName(2, "VFD.png")
        Me.ImageList1.Images.SetKeyName(3, "scanner.bmp")
        Me.ImageList1.Images.SetKeyName(4, "msr.bmp")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "cashdrawer.png")
        '
        '_cmdExecute_9
        '
        Me._cmdExecute_9.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_9, CType(9, Short))
        Me._cmdExecute_9.Location = New System.Drawing.Point(629, 543)
        Me._cmdExecute_9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._cmdExecute_9.Name = "_cmdExecute_9"
        Me._cmdExecute_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_9.Size = New System.Drawing.Size(147, 40)
        Me._cmdExecute_9.TabIndex = 17
        Me._cmdExecute_9.Text = "NVImage"
        Me._cmdExecute_9.UseVisualStyleBackColor = False
        '
        '_cmdExecute_8
        '
        Me._cmdExecute_8.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_8, CType(8, Short))
        Me._cmdExecute_8.Location = New System.Drawing.Point(787, 543)
        Me._cmdExecute_8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._cmdExecute_8.Name = "_cmdExecute_8"
        Me._cmdExecute_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_8.Size = New System.Drawing.Size(147, 40)
        Me._cmdExecute_8.TabIndex = 16
        Me._cmdExecute_8.Text = "E&xit"
        Me._cmdExecute_8.UseVisualStyleBackColor = False
        '
        '_Frame_2
        '
        Me._Frame_2.BackColor = System.Drawing.SystemColors.Control
        Me._Frame_2.Controls.Add(Me.cboLDN)
        Me._Frame_2.Controls.Add(Me._cmdExecute_4)
        Me._Frame_2.Controls.Add(Me._cmdExecute_5)
        Me._Frame_2.Controls.Add(Me._cmdExecute_6)
        Me._Frame_2.Controls.Add(Me._lblName_2)
        Me._Frame_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_2, CType(2, Short))
        Me._Frame_2.Location = New System.Drawing.Point(578, 428)
        Me._Frame_2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._Frame_2.Name = "_Frame_2"
        Me._Frame_2.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_2.Size = New System.Drawing.Size(356, 106)
        Me._Frame_2.TabIndex = 11
        Me._Frame_2.TabStop = False
        '
        'cboLDN
        '
        Me.cboLDN.BackColor = System.Drawing.SystemColors.Window
        Me.cboLDN.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLDN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLDN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLDN.ForeColor = System.Drawing.Color.Red
        Me.cboLDN.Location = New System.Drawing.Point(73, 20)
        Me.cboLDN.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboLDN.Name = "cboLDN"
        Me.cboLDN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLDN.Size = New System.Drawing.Size(170, 25)
        Me.cboLDN.TabIndex = 22
        '
        '_cmdExecute_4
        '
        Me._cmdExecute_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_4, CType(4, Short))
        Me._cmdExecute_4.Location = New System.Drawing.Point(9, 58)
        Me._cmdExecute_4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._cmdExecute_4.Name = "_cmdExecute_4"
        Me._cmdExecute_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_4.Size = New System.Drawing.Size(110, 40)
        Me._cmdExecute_4.TabIndex = 14
        Me._cmdExecute_4.Text = "Add &New LDN"
        Me._cmdExecute_4.UseVisualStyleBackColor = False
        '
        '_cmdExecute_5
        '
        Me._cmdExecute_5.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_5, CType(5, Short))
        Me._cmdExecute_5.Location = New System.Drawing.Point(236, 58)
        Me._cmdExecute_5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._cmdExecute_5.Name = "_cmdExecute_5"
        Me._cmdExecute_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_5.Size = New System.Drawing.Size(110, 40)
        Me._cmdExecute_5.TabIndex = 13
        Me._cmdExecute_5.Text = "Remo&ve LDN"
        Me._cmdExecute_5.UseVisualStyleBackColor = False
        '
        '_cmdExecute_6
        '
        Me._cmdExecute_6.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_6, CType(6, Short))
        Me._cmdExecute_6.Location = New System.Drawing.Point(122, 58)
        Me._cmdExecute_6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._cmdExecute_6.Name = "_cmdExecute_6"
        Me._cmdExecute_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_6.Size = New System.Drawing.Size(110, 40)
        Me._cmdExecute_6.TabIndex = 12
        Me._cmdExecute_6.Text = "R&ename LDN"
        Me._cmdExecute_6.UseVisualStyleBackColor = False
        '
        '_lblName_2
        '
        Me._lblName_2.AutoSize = True
        Me._lblName_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_2, CType(2, Short))
        Me._lblName_2.Location = New System.Drawing.Point(18, 25)
        Me._lblName_2.Name = "_lblName_2"
        Me._lblName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_2.Size = New System.Drawing.Size(45, 17)
        Me._lblName_2.TabIndex = 23
        Me._lblName_2.Text = "LDN :"
        '
        '_Frame_1
        '
        Me._Frame_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame_1.Controls.Add(Me._lblName_5)
        Me._Frame_1.Controls.Add(Me._lblData_4)
        Me._Frame_1.Controls.Add(Me._lblName_4)
        Me._Frame_1.Controls.Add(Me._lblData_3)
        Me._Frame_1.Controls.Add(Me._lblData_2)
        Me._Frame_1.Controls.Add(Me._lblName_3)
        Me._Frame_1.Controls.Add(Me._lblName_0)
        Me._Frame_1.Controls.Add(Me._lblName_1)
        Me._Frame_1.Controls.Add(Me._lblData_0)
        Me._Frame_1.Controls.Add(Me._lblData_1)
        Me._Frame_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_1, CType(1, Short))
        Me._Frame_1.Location = New System.Drawing.Point(635, 0)
        Me._Frame_1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._Frame_1.Name = "_Frame_1"
        Me._Frame_1.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_1.Size = New System.Drawing.Size(299, 419)
        Me._Frame_1.TabIndex = 6
        Me._Frame_1.TabStop = False
        '
        '_lblName_5
        '
        Me._lblName_5.AutoSize = True
        Me._lblName_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_5, CType(5, Short))
        Me._lblName_5.Location = New System.Drawing.Point(14, 297)
        Me._lblName_5.Name = "_lblName_5"
        Me._lblName_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_5.Size = New System.Drawing.Size(63, 18)
        Me._lblName_5.TabIndex = 28
        Me._lblName_5.Text = "PORT : "
        '
        '_lblData_4
        '
        Me._lblData_4.BackColor = System.Drawing.Color.Transparent
        Me._lblData_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblData_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblData_4.ForeColor = System.Drawing.Color.Blue
        Me.lblData.SetIndex(Me._lblData_4, CType(4, Short))
        Me._lblData_4.Location = New System.Drawing.Point(47, 317)
        Me._lblData_4.Name = "_lblData_4"
        Me._lblData_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblData_4.Size = New System.Drawing.Size(236, 24)
        Me._lblData_4.TabIndex = 27
        '
        '_lblName_4
        '
        Me._lblName_4.AutoSize = True
        Me._lblName_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_4, CType(4, Short))
        Me._lblName_4.Location = New System.Drawing.Point(14, 40)
        Me._lblName_4.Name = "_lblName_4"
        Me._lblName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_4.Size = New System.Drawing.Size(109, 18)
        Me._lblName_4.TabIndex = 26
        Me._lblName_4.Text = "DeviceClass : "
        '
        '_lblData_3
        '
        Me._lblData_3.BackColor = System.Drawing.Color.Transparent
        Me._lblData_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblData_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblData_3.ForeColor = System.Drawing.Color.Blue
        Me.lblData.SetIndex(Me._lblData_3, CType(3, Short))
        Me._lblData_3.Location = New System.Drawing.Point(45, 60)
        Me._lblData_3.Name = "_lblData_3"
        Me._lblData_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblData_3.Size = New System.Drawing.Size(236, 24)
        Me._lblData_3.TabIndex = 25
        '
        '_lblData_2
        '
        Me._lblData_2.BackColor = System.Drawing.Color.Transparent
        Me._lblData_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblData_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblData_2.ForeColor = System.Drawing.Color.Blue
        Me.lblData.SetIndex(Me._lblData_2, CType(2, Short))
        Me._lblData_2.Location = New System.Drawing.Point(47, 267)
        Me._lblData_2.Name = "_lblData_2"
        Me._lblData_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblData_2.Size = New System.Drawing.Size(236, 24)
        Me._lblData_2.TabIndex = 21
        '
        '_lblName_3
        '
        Me._lblName_3.AutoSize = True
        Me._lblName_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_3, CType(3, Short))
        Me._lblName_3.Location = New System.Drawing.Point(14, 247)
        Me._lblName_3.Name = "_lblName_3"
        Me._lblName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_3.Size = New System.Drawing.Size(108, 18)
        Me._lblName_3.TabIndex = 20
        Me._lblName_3.Text = "ADK Version : "
        '
        '_lblName_0
        '
        Me._lblName_0.AutoSize = True
        Me._lblName_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_0, CType(0, Short))
        Me._lblName_0.Location = New System.Drawing.Point(14, 95)
        Me._lblName_0.Name = "_lblName_0"
        Me._lblName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_0.Size = New System.Drawing.Size(110, 18)
        Me._lblName_0.TabIndex = 10
        Me._lblName_0.Text = "Device Name :"
        '
        '_lblName_1
        '
        Me._lblName_1.AutoSize = True
        Me._lblName_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblName_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblName_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblName_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.SetIndex(Me._lblName_1, CType(1, Short))
        Me._lblName_1.Location = New System.Drawing.Point(14, 150)
        Me._lblName_1.Name = "_lblName_1"
        Me._lblName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblName_1.Size = New System.Drawing.Size(152, 18)
        Me._lblName_1.TabIndex = 9
        Me._lblName_1.Text = "Device Description :"
        '
        '_lblData_0
        '
        Me._lblData_0.BackColor = System.Drawing.Color.Transparent
        Me._lblData_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblData_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblData_0.ForeColor = System.Drawing.Color.Blue
        Me.lblData.SetIndex(Me._lblData_0, CType(0, Short))
        Me._lblData_0.Location = New System.Drawing.Point(46, 115)
        Me._lblData_0.Name = "_lblData_0"
        Me._lblData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblData_0.Size = New System.Drawing.Size(236, 24)
        Me._lblData_0.TabIndex = 8
        '
        '_lblData_1
        '
        Me._lblData_1.BackColor = System.Drawing.Color.Transparent
        Me._lblData_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblData_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblData_1.ForeColor = System.Drawing.Color.Blue
        Me.lblData.SetIndex(Me._lblData_1, CType(1, Short))
        Me._lblData_1.Location = New System.Drawing.Point(47, 170)
        Me._lblData_1.Name = "_lblData_1"
        Me._lblData_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblData_1.Size = New System.Drawing.Size(236, 71)
        Me._lblData_1.TabIndex = 7
        '
        '_Frame_0
        '
        Me._Frame_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame_0.Controls.Add(Me._cmdExecute_2)
        Me._Frame_0.Controls.Add(Me._cmdExecute_7)
        Me._Frame_0.Controls.Add(Me._cmdExecute_0)
        Me._Frame_0.Controls.Add(Me._cmdExecute_1)
        Me._Frame_0.Controls.Add(Me._cmdExecute_3)
        Me._Frame_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.SetIndex(Me._Frame_0, CType(0, Short))
        Me._Frame_0.Location = New System.Drawing.Point(263, 426)
        Me._Frame_0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._Frame_0.Name = "_Frame_0"
        Me._Frame_0.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame_0.Size = New System.Drawing.Size(309, 156)
        Me._Frame_0.TabIndex = 2
        Me._Frame_0.TabStop = False
        '
        '_cmdExecute_2
        '
        Me._cmdExecute_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_2.Enabled = False
        Me._cmdExecute_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_2, CType(2, Short))
        Me._cmdExecute_2.Location = New System.Drawing.Point(157, 65)
        Me._cmdExecute_2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._cmdExecute_2.Name = "_cmdExecute_2"
        Me._cmdExecute_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_2.Size = New System.Drawing.Size(140, 40)
        Me._cmdExecute_2.TabIndex = 24
        Me._cmdExecute_2.Text = "Device &Setup"
        Me._cmdExecute_2.UseVisualStyleBackColor = False
        '
        '_cmdExecute_7
        '
        Me._cmdExecute_7.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_7, CType(7, Short))
        Me._cmdExecute_7.Location = New System.Drawing.Point(11, 110)
        Me._cmdExecute_7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._cmdExecute_7.Name = "_cmdExecute_7"
        Me._cmdExecute_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_7.Size = New System.Drawing.Size(140, 40)
        Me._cmdExecute_7.TabIndex = 19
        Me._cmdExecute_7.Text = "&Port Range"
        Me._cmdExecute_7.UseVisualStyleBackColor = False
        Me._cmdExecute_7.Visible = False
        '
        '_cmdExecute_0
        '
        Me._cmdExecute_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_0, CType(0, Short))
        Me._cmdExecute_0.Location = New System.Drawing.Point(11, 20)
        Me._cmdExecute_0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._cmdExecute_0.Name = "_cmdExecute_0"
        Me._cmdExecute_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_0.Size = New System.Drawing.Size(140, 40)
        Me._cmdExecute_0.TabIndex = 5
        Me._cmdExecute_0.Text = "&Add New Device"
        Me._cmdExecute_0.UseVisualStyleBackColor = False
        '
        '_cmdExecute_1
        '
        Me._cmdExecute_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_1, CType(1, Short))
        Me._cmdExecute_1.Location = New System.Drawing.Point(11, 65)
        Me._cmdExecute_1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._cmdExecute_1.Name = "_cmdExecute_1"
        Me._cmdExecute_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_1.Size = New System.Drawing.Size(140, 40)
        Me._cmdExecute_1.TabIndex = 4
        Me._cmdExecute_1.Text = "Re&move Device"
        Me._cmdExecute_1.UseVisualStyleBackColor = False
        '
        '_cmdExecute_3
        '
        Me._cmdExecute_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecute.SetIndex(Me._cmdExecute_3, CType(3, Short))
        Me._cmdExecute_3.Location = New System.Drawing.Point(157, 20)
        Me._cmdExecute_3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me._cmdExecute_3.Name = "_cmdExecute_3"
        Me._cmdExecute_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_3.Size = New System.Drawing.Size(140, 40)
        Me._cmdExecute_3.TabIndex = 3
        Me._cmdExecute_3.Text = "&Rename Key"
        Me._cmdExecute_3.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._lblCopyright_1)
        Me.Frame1.Controls.Add(Me._lblCopyright_2)
        Me.Frame1.Controls.Add(Me.Image1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(421, 618)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(344, 116)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        '_lblCopyright_1
        '
        Me._lblCopyright_1.BackColor = System.Drawing.Color.Transparent
        Me._lblCopyright_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCopyright_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCopyright_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyright.SetIndex(Me._lblCopyright_1, CType(1, Short))
        Me._lblCopyright_1.Location = New System.Drawing.Point(73, 65)
        Me._lblCopyright_1.Name = "_lblCopyright_1"
        Me._lblCopyright_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCopyright_1.Size = New System.Drawing.Size(298, 21)
        Me._lblCopyright_1.TabIndex = 15
        Me._lblCopyright_1.Text = "RENRAVEL OPOS Setup Version 1.0.0"
        '
        '_lblCopyright_2
        '
        Me._lblCopyright_2.BackColor = System.Drawing.Color.Transparent
        Me._lblCopyright_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCopyright_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCopyright_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyright.SetIndex(Me._lblCopyright_2, CType(2, Short))
        Me._lblCopyright_2.Location = New System.Drawing.Point(82, 85)
        Me._lblCopyright_2.Name = "_lblCopyright_2"
        Me._lblCopyright_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCopyright_2.Size = New System.Drawing.Size(294, 21)
        Me._lblCopyright_2.TabIndex = 1
        Me._lblCopyright_2.Text = "Copyright ⓒ 2009 RENRAVEL Co.,Ltd."
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(87, 15)
        Me.Image1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(183, 40)
        Me.Image1.TabIndex = 16
        Me.Image1.TabStop = False
        '
        'TreeView
        '
        Me.TreeView.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView.HideSelection = False
        Me.TreeView.ImageIndex = 0
        Me.TreeView.ImageList = Me.ImageList1
        Me.TreeView.Indent = 32
        Me.TreeView.ItemHeight = 28
        Me.TreeView.Location = New System.Drawing.Point(263, 10)
        Me.TreeView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TreeView.Name = "TreeView"
        Me.TreeView.SelectedImageIndex = 0
        Me.TreeView.Size = New System.Drawing.Size(366, 409)
        Me.TreeView.TabIndex = 18
        '
        'Image2
        '
        Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image2.Image = My.Resources.Resources.IDLE0
        Me.Image2.Location = New System.Drawing.Point(9, 10)
        Me.Image2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Image2.Name = "Image2"
        Me.Image2.Size = New System.Drawing.Size(246, 579)
        Me.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image2.TabIndex = 19
        Me.Image2.TabStop = False
        '
        'Timer1
        '
        '
        'RENRAVELFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(942, 597)
        Me.Controls.Add(Me._cmdExecute_9)
        Me.Controls.Add(Me._cmdExecute_8)
        Me.Controls.Add(Me._Frame_2)
        Me.Controls.Add(Me._Frame_1)
        Me.Controls.Add(Me._Frame_0)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.TreeView)
        Me.Controls.Add(Me.Image2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(368, 168)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "RENRAVELFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "EasySet LD OPOS SETUP Ver 2.60.1"
        Me._Frame_2.ResumeLayout(False)
        Me._Frame_2.PerformLayout()
        Me._Frame_1.ResumeLayout(False)
        Me._Frame_1.PerformLayout()
        Me._Frame_0.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCopyright, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
#End Region 
End Class
