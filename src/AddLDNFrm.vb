' Collects a name: button 0 stays disabled until the text box has text, and either button closes
' the form, leaving the result in the public fields for the caller.
Option Compare Text

Friend Class AddLDNFrm
	Inherits System.Windows.Forms.Form
	Public mblnSuccess As Boolean
	Public mstrName As String
	Public mblnCancel As Boolean

	Private Sub AddLDNFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		cmdExecute(0).Enabled = False
		txtData.Text = ""
	End Sub

	Private Sub cmdExecute_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExecute.Click
		Dim Index As Short = cmdExecute.GetIndex(eventSender)
		' Reset on every click, so only button 1 leaves cancel set.
		mblnCancel = False
		Select Case Index
			Case 0
				mstrName = txtData.Text
				mblnSuccess = True

				Me.Close()
			Case 1
				mblnCancel = True
				Me.Close()
		End Select
	End Sub

	Private Sub txtData_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtData.KeyUp
		' Checked only on key release, so text changed without a key press won't update button 0.
		If txtData.Text = "" Then
			cmdExecute(0).Enabled = False
		Else
			cmdExecute(0).Enabled = True
		End If

	End Sub
End Class
