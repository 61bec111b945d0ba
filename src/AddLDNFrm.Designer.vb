<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddLDNFrm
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
	Public WithEvents txtData As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents FrameLDN As System.Windows.Forms.GroupBox
	Public WithEvents _cmdExecute_0 As System.Windows.Forms.Button
	Public WithEvents _cmdExecute_1 As System.Windows.Forms.Button
	Public WithEvents cmdExecute As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AddLDNFrm))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.FrameLDN = New System.Windows.Forms.GroupBox()
		Me.txtData = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me._cmdExecute_0 = New System.Windows.Forms.Button()
		Me._cmdExecute_1 = New System.Windows.Forms.Button()
		Me.cmdExecute = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
		Me.FrameLDN.SuspendLayout()
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Text = "Add New LDN"
		Me.ClientSize = New System.Drawing.Size(362, 112)
		Me.Location = New System.Drawing.Point(167, 628)
		Me.Icon = CType(resources.GetObject("AddLDNFrm.Icon"), System.Drawing.Icon)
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
		Me.Name = "AddLDNFrm"
		Me.FrameLDN.Size = New System.Drawing.Size(350, 56)
		Me.FrameLDN.Location = New System.Drawing.Point(6, 4)
		Me.FrameLDN.TabIndex = 3
		Me.FrameLDN.BackColor = System.Drawing.SystemColors.Control
		Me.FrameLDN.Enabled = True
		Me.FrameLDN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrameLDN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrameLDN.Visible = True
		Me.FrameLDN.Padding = New System.Windows.Forms.Padding(0)
		Me.FrameLDN.Name = "FrameLDN"
		Me.txtData.AutoSize = False
		Me.txtData.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtData.Size = New System.Drawing.Size(189, 23)
		Me.txtData.Location = New System.Drawing.Point(140, 18)
		Me.txtData.TabIndex = 0
		Me.txtData.AcceptsReturn = True
		Me.txtData.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtData.BackColor = System.Drawing.SystemColors.Window
		Me.txtData.CausesValidation = True
		Me.txtData.Enabled = True
		Me.txtData.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtData.HideSelection = True
		Me.txtData.ReadOnly = False
		Me.txtData.Maxlength = 0
		Me.txtData.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtData.MultiLine = False
		Me.txtData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtData.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtData.TabStop = True
		Me.txtData.Visible = True
		Me.txtData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtData.Name = "txtData"
		Me.Label2.Text = "New LDN (Unit1)  :"
		Me.Label2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Size = New System.Drawing.Size(102, 15)
		Me.Label2.Location = New System.Drawing.Point(14, 22)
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
		Me._cmdExecute_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me._cmdExecute_0.Text = "OK"
		Me._cmdExecute_0.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdExecute_0.Size = New System.Drawing.Size(101, 33)
		Me._cmdExecute_0.Location = New System.Drawing.Point(254, 72)
		Me._cmdExecute_0.TabIndex = 2
		Me._cmdExecute_0.BackColor = System.Drawing.SystemColors.Control
		Me._cmdExecute_0.CausesValidation = True
		Me._cmdExecute_0.Enabled = True
		Me._cmdExecute_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdExecute_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdExecute_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdExecute_0.TabStop = True
		Me._cmdExecute_0.Name = "_cmdExecute_0"
		Me._cmdExecute_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me._cmdExecute_1.Text = "Cancel"
		Me._cmdExecute_1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmdExecute_1.Size = New System.Drawing.Size(101, 33)
		Me._cmdExecute_1.Location = New System.Drawing.Point(146, 72)
		Me._cmdExecute_1.TabIndex = 1
		Me._cmdExecute_1.BackColor = System.Drawing.SystemColors.Control
		Me._cmdExecute_1.CausesValidation = True
		Me._cmdExecute_1.Enabled = True
		Me._cmdExecute_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._cmdExecute_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmdExecute_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmdExecute_1.TabStop = True
		Me._cmdExecute_1.Name = "_cmdExecute_1"
		Me.Controls.Add(FrameLDN)
		Me.Controls.Add(_cmdExecute_0)
		Me.Controls.Add(_cmdExecute_1)
		Me.FrameLDN.Controls.Add(txtData)
		Me.FrameLDN.Controls.Add(Label2)
		Me.cmdExecute.SetIndex(_cmdExecute_0, CType(0, Short))
		Me.cmdExecute.SetIndex(_cmdExecute_1, CType(1, Short))
		CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).EndInit()
		Me.FrameLDN.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
