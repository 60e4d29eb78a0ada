''' <summary>
''' The saved templates, one a line in SMSTemplates.txt in the program's folder (OLMain changes to it
''' when it loads). The file is written whenever the list changes.
''' </summary>
Friend Class OLTSSMSTemplates
	Inherits System.Windows.Forms.Form
	
	Private Const TemplateFile As String = "SMSTemplates.txt"
	
	Private Sub OLTSSMSTemplates_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		If System.IO.File.Exists(TemplateFile) Then List1.Items.AddRange(System.IO.File.ReadAllLines(TemplateFile))
	End Sub
	
	Private Sub SaveTemplates()
		Dim strLines(List1.Items.Count - 1) As String
		List1.Items.CopyTo(strLines, 0)
		System.IO.File.WriteAllLines(TemplateFile, strLines)
	End Sub
	
	' Use, and a double-click on the list: the selected template becomes the message.
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click, List1.DoubleClick
		If List1.SelectedIndex < 0 Then Exit Sub
		myFrmRef.Text1.Text = List1.Text
		Me.Close()
	End Sub
	
	' A line break in the message is kept as a space, so each template stays one line.
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		If myFrmRef.Text1.Text = "" Then
			MsgBox("There is no message to save as a template...", MsgBoxStyle.Exclamation, "No Message")
			Exit Sub
		End If
		List1.Items.Add(Replace(myFrmRef.Text1.Text, Chr(13) & Chr(10), " "))
		SaveTemplates()
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		If List1.SelectedIndex < 0 Then Exit Sub
		List1.Items.RemoveAt(List1.SelectedIndex)
		SaveTemplates()
	End Sub
	
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		Me.Close()
	End Sub
End Class
