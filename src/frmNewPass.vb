Friend Class frmNewPass
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	
	''' <summary>
	''' Length is capped at 8 only by the text boxes' MaxLength; this handler checks only match and
	''' emptiness.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim args As String
		'---If the new password and the confirmation of the new password do not
		'match, then notify the user.

		If txtNewPass.Text <> txtConfirmPass.Text Then
			' Two empty boxes match, so they pass here and are caught by the empty check below.
			MsgBox("Password not confirmed -- Please try again.")
			Exit Sub
		'---If the password is an empty string, then do not bother trying to
		'proceed.
		ElseIf txtNewPass.Text = "" Then
			MsgBox("Please enter a non-empty password.")
			Exit Sub
		End If


        '---If the code reaches this point, then the new password is "good."
        '---Set the arguments to be passed to the SendServerCommand routine in
        'the main program.
		args = "-p " & txtNewPass.Text
		newPassword = txtNewPass.Text
		CurrentCommand = CMD_CHANGE_PASSWORD
		SendServerCommand(args)
        ProcessResults()
        Me.Close()
		
	End Sub
End Class
