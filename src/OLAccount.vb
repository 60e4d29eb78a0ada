''' <summary>
''' Lets the user edit the account settings: on load the boxes show the current Account, Password,
''' DefaultContacts, NamePrefix and ReplaceName values, and Command2 validates the input, assigns it
''' back and stores each value under "SMSForOutlook" through SetValue. Command1 closes without
''' saving.
''' </summary>
Friend Class OLAccount
	Inherits System.Windows.Forms.Form
	
	
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Me.Close()
	End Sub
	
	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim intRegSuccess As Short
		
		' Checks stop at the first failure and focus the box to correct, while NamePrefix and
		' ReplaceName may be left blank.
		If Text1.Text = "" Then
			MsgBox("The account cannot be blank...", MsgBoxStyle.Exclamation, "No Account")
			Text1.Focus()
			Exit Sub
		End If
		
		If Text2.Text = "" Then
			MsgBox("The password cannot be blank...", MsgBoxStyle.Exclamation, "No Password")
			Text2.Focus()
			Exit Sub
		End If
		
		If Text4.Text = "" Then
			MsgBox("You must supply a default contacts folder...", MsgBoxStyle.Exclamation, "No Default Contacts")
			Text4.Focus()
			Exit Sub
		End If
		
		' Text3 is the confirmation box, and on a mismatch focus goes back to Text2.
		If Text3.Text <> Text2.Text Then
			MsgBox("The passwords do not match...Please try again...", MsgBoxStyle.Exclamation, "Bad Password")
			Text2.Focus()
			Exit Sub
		End If
		
		Account = Text1.Text
		Password = Text2.Text
		DefaultContacts = Text4.Text
		NamePrefix = Text5.Text
		ReplaceName = Text6.Text
		
		intRegSuccess = SetValue("SMSForOutlook", "Account", Account)
		' Only the stored password goes through MyEncrypt, while the Password variable keeps the
		' typed text.
		intRegSuccess = SetValue("SMSForOutlook", "Password", MyEncrypt(Password))
		intRegSuccess = SetValue("SMSForOutlook", "DefaultContacts", DefaultContacts)
		intRegSuccess = SetValue("SMSForOutlook", "NamePrefix", NamePrefix)
		intRegSuccess = SetValue("SMSForOutlook", "ReplaceName", ReplaceName)
		
		Me.Close()
		'form exits here - either through this cmd, cmd1 or the unload event
		'if it exits here then all of the info on this form will be verified
		
	End Sub
	
	
	Private Sub OLAccount_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Text1.Text = Account
        Text2.Text = Password
        ' Both password boxes are filled, so an unchanged password passes the match check.
        Text3.Text = Password
        Text4.Text = DefaultContacts
        Text5.Text = NamePrefix
        Text6.Text = ReplaceName
    End Sub
End Class
