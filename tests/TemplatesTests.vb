''' <summary>The Templates dialog, opened from the main window, with the program run from the test's folder.</summary>
Public Class TemplatesTests

  ''' <summary>
  ''' Each test gets a fresh Driver, and so a folder of its own for SMSTemplates.txt.
  ''' </summary>
  Private ReadOnly oRun As New Driver(Driver.Saved)

  ''' <summary>The program's first steps: it works in the test's folder, then opens the dialog.</summary>
  Private Function OpenTemplates() As Action()
    ' ChDir comes first so that the dialog reads and writes SMSTemplates.txt in the test's folder;
    ' Command7 opens the Templates dialog.
    Return {Sub() ChDir(oRun.Folder), Sub() myFrmRef.Command7.PerformClick()}
  End Function

  Private Shared Function Dialog() As OLTSSMSTemplates
    Return Driver.Open(Of OLTSSMSTemplates)()
  End Function

  <Fact>
  Public Sub ASavedMessageComesBackAfterARestartAndUsePutsItIntoTheMessage()
    oRun.Run(OpenTemplates().Concat({Sub()
                                       myFrmRef.Text1.Text = "Meet at" & vbCrLf & "noon"
                                       ' Command2 saves the current message as a template.
                                       Dialog().Command2.PerformClick()
                                     End Sub}).ToArray())
    Dim strText As String = Nothing
    ' A second run starts the program again, so the template must come from the file and not from
    ' memory; Command1 puts the selected template into the message.
    oRun.Run(OpenTemplates().Concat({Sub()
                                       Dialog().List1.SelectedIndex = 0
                                       Dialog().Command1.PerformClick()
                                     End Sub,
                                     Sub() strText = myFrmRef.Text1.Text}).ToArray())
    ' The line break is replaced by a space on save, so the message and the file each hold the
    ' single line "Meet at noon".
    Assert.Equal("Meet at noon", strText)
    Assert.Equal({"Meet at noon"}, File.ReadAllLines(Path.Combine(oRun.Folder, "SMSTemplates.txt")))
  End Sub

  <Fact>
  Public Sub DeleteRemovesTheSelectedTemplateFromTheFile()
    ' The file is seeded before the run so that the dialog lists both templates when it opens.
    File.WriteAllLines(Path.Combine(oRun.Folder, "SMSTemplates.txt"), {"One", "Two"})
    Dim strShown() As String = Nothing
    oRun.Run(OpenTemplates().Concat({Sub()
                                       Dialog().List1.SelectedItem = "One"
                                       ' Command3 deletes the selected template from the list and
                                       ' also rewrites the file, so "Two" must remain in both
                                       ' places.
                                       Dialog().Command3.PerformClick()
                                       strShown = Dialog().List1.Items.Cast(Of String)().ToArray()
                                     End Sub}).ToArray())
    Assert.Equal({"Two"}, strShown)
    Assert.Equal({"Two"}, File.ReadAllLines(Path.Combine(oRun.Folder, "SMSTemplates.txt")))
  End Sub

  <Fact>
  Public Sub AnEmptyMessageIsNotSaved()
    Dim intShown As Integer = -1
    ' Saving an empty message shows a "No Message" box, which Answer() dismisses; nothing is
    ' listed and the file is never created.
    oRun.Run(OpenTemplates().Concat({Sub() Dialog().Command2.PerformClick(), oRun.Answer(), Sub() intShown = Dialog().List1.Items.Count}).ToArray())
    Assert.Equal({"No Message"}, oRun.Boxes)
    Assert.Equal(0, intShown)
    Assert.False(File.Exists(Path.Combine(oRun.Folder, "SMSTemplates.txt")))
  End Sub

End Class
