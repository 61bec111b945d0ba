<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class RenameFrm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents lblData As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _cmdExecute_0 As System.Windows.Forms.Button
    Public WithEvents _cmdExecute_1 As System.Windows.Forms.Button
    Public WithEvents cmdExecute As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RenameFrm))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtData = New System.Windows.Forms.TextBox
        Me.lblData = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._cmdExecute_0 = New System.Windows.Forms.Button
        Me._cmdExecute_1 = New System.Windows.Forms.Button
        Me.cmdExecute = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        Me.ToolTip1.Active = True
        CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Add &New LDN"
        Me.ClientSize = New System.Drawing.Size(364, 157)
        Me.Location = New System.Drawing.Point(165, 777)
        Me.Icon = CType(resources.GetObject("RenameFrm.Icon"), System.Drawing.Icon)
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
        Me.Name = "RenameFrm"
        Me.Frame1.Size = New System.Drawing.Size(351, 97)
        Me.Frame1.Location = New System.Drawing.Point(6, 4)
        Me.Frame1.TabIndex = 2
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Enabled = True
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Visible = True
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.Name = "Frame1"
        Me.txtData.AutoSize = False
        Me.txtData.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Size = New System.Drawing.Size(189, 23)
        Me.txtData.Location = New System.Drawing.Point(144, 56)
        Me.txtData.TabIndex = 3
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
        Me.lblData.BackColor = System.Drawing.Color.FromARGB(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblData.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Size = New System.Drawing.Size(189, 23)
        Me.lblData.Location = New System.Drawing.Point(144, 24)
        Me.lblData.TabIndex = 6
        Me.lblData.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblData.Enabled = True
        Me.lblData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblData.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblData.UseMnemonic = True
        Me.lblData.Visible = True
        Me.lblData.AutoSize = False
        Me.lblData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblData.Name = "lblData"
        Me.Label1.Text = "Current LDN :"
        Me.Label1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.Location = New System.Drawing.Point(42, 28)
        Me.Label1.TabIndex = 5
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
        Me.Label2.Text = "Change LDN :"
        Me.Label2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Size = New System.Drawing.Size(78, 15)
        Me.Label2.Location = New System.Drawing.Point(38, 64)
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
        Me._cmdExecute_0.Text = "&Change"
        Me._cmdExecute_0.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdExecute_0.Size = New System.Drawing.Size(101, 33)
        Me._cmdExecute_0.Location = New System.Drawing.Point(256, 114)
        Me._cmdExecute_0.TabIndex = 1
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
        Me._cmdExecute_1.Location = New System.Drawing.Point(148, 114)
        Me._cmdExecute_1.TabIndex = 0
        Me._cmdExecute_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdExecute_1.CausesValidation = True
        Me._cmdExecute_1.Enabled = True
        Me._cmdExecute_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdExecute_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdExecute_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdExecute_1.TabStop = True
        Me._cmdExecute_1.Name = "_cmdExecute_1"
        Me.Controls.Add(Frame1)
        Me.Controls.Add(_cmdExecute_0)
        Me.Controls.Add(_cmdExecute_1)
        Me.Frame1.Controls.Add(txtData)
        Me.Frame1.Controls.Add(lblData)
        Me.Frame1.Controls.Add(Label1)
        Me.Frame1.Controls.Add(Label2)
        Me.cmdExecute.SetIndex(_cmdExecute_0, CType(0, Short))
        Me.cmdExecute.SetIndex(_cmdExecute_1, CType(1, Short))
        CType(Me.cmdExecute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
