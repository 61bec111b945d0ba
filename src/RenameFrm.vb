' Dialog for renaming a key: the caller sets mstrName before showing it, then reads mblnSuccess,
' mblnCancel and the possibly updated mstrName after it closes. Text comparisons here ignore
' letter case, so a new name that differs only in case counts as unchanged.
Option Compare Text
Option Strict Off
Option Explicit On
Partial Friend Class RenameFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing the window any other way than the two buttons leaves both flags False.
    ''' </summary>
    Public mblnSuccess As Boolean
    Public mblnCancel As Boolean
    Public mstrName As String

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub RenameFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        lblData.Text = mstrName
        txtData.Text = mstrName
        ' Execute stays disabled until a key release shows a non-empty, different name.
        cmdExecute(0).Enabled = False
        Me.Text = "Rename Device Name Key"
    End Sub

    Private Sub cmdExecute_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExecute.Click
        Dim Index As Short = cmdExecute.GetIndex(eventSender)
        Select Case Index
            Case 0
                ' Only a Yes answer commits the new name; on No the form stays open and nothing
                ' changes.
                If MsgBox("Renaming Device Name Key from '" & lblData.Text & "' to '" & txtData.Text & "' may affect some application settings." & vbNewLine & "Do you want to rename it?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    mstrName = txtData.Text
                    mblnSuccess = True
                    Me.Close()
                End If
            Case 1
                ' Cancel leaves mstrName at the value the caller passed in.
                mblnCancel = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The button state is only re-checked on key release, so text changed without typing is not
    ''' evaluated.
    ''' </summary>
    Private Sub txtData_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtData.KeyUp
        If txtData.Text = "" Then
            cmdExecute(0).Enabled = False
        Else
            If lblData.Text = txtData.Text Then
                cmdExecute(0).Enabled = False
            Else
                cmdExecute(0).Enabled = True
            End If
        End If
    End Sub
End Class
