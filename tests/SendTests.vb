''' <summary>Send, the evaluation mode and the Settings dialog, as the main window runs them.</summary>
Public Class SendTests

  ''' <summary>The fields of a mail's encrypted block, one "key:=value" a line.</summary>
  Private Shared Function Fields(ByVal strMail As String) As String()
    ' The split keeps the text between the start and end markers as element 1; a mail without the
    ' start marker has no element 1 and throws here.
    Dim strBlock As String = strMail.Split({"=====Start TxT encryption======" & vbCrLf, vbCrLf & "=====End TxT encryption======"}, StringSplitOptions.None)(1)
    ' RemoveEmptyEntries drops the empty piece a trailing CrLf would leave, so the result holds
    ' only "key:=value" fields.
    Return MyDecrypt(strBlock).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
  End Function

  Private Shared Function Send(ByVal strText As String) As Action
    ' The text is set before the click so that Command3, the send button, sees it; each call
    ' returns one step for Driver.Run.
    Return Sub()
             myFrmRef.Text1.Text = strText
             myFrmRef.Command3.PerformClick()
           End Sub
  End Function

  <Fact>
  Public Sub SendMailsTheEncryptedRequestToTheGatewayAndClearsTheForm()
    ' NamePrefix "Dr" is added to the saved values so that it shows up as the SMS-NamePrefix
    ' field.
    Dim oRun As New Driver(Driver.Saved.Concat({"NamePrefix", "Dr"}).ToArray())
    Dim strWhen As String = Nothing
    Dim strLeft As String = Nothing
    oRun.Run(Driver.Recipients("0771", "0772"),
             Sub()
               myFrmRef.Check1.Checked = True
               ' Checking Check1 asks for a delayed send; the picker value is read in the same
               ' format the mail is expected to carry in SMS-DelayedSend.
               strWhen = myFrmRef.DateTimePicker1.Value.ToString("dd MMM, yyyy HH:mm")
             End Sub,
             Send("Meet at" & vbCrLf & "noon"),
             Sub() strLeft = myFrmRef.ListView1.Items.Count & "|" & myFrmRef.Text1.Text & "|" & myFrmRef.Check1.Checked)
    Dim strMails() As String = oRun.Outbox()
    Assert.Single(strMails)
    ' The CrLf in the message is dropped, not replaced, so "Meet at" + CrLf + "noon" becomes "Meet
    ' atnoon"; each recipient is listed as "number (name), ", trailing separator included.
    Assert.StartsWith("To: gateway@sms.example" & vbCrLf & "Recipients: gateway@sms.example" & vbCrLf & "Subject: .NET SMS Message (Multiple recipients)" & vbCrLf & vbCrLf &
                      "To: 0771 (Unknown), 0772 (Unknown), " & vbCrLf & "Message: Meet atnoon" & vbCrLf, strMails(0))
    ' SMS-Version joins Major, Minor and Revision and leaves out Build; recipients appear as
    ' Recp/Recn pairs in the order they were added.
    Assert.Equal({"SMS-AccountId:=acme", "SMS-SecurityKey:=secret", "SMS-Version:=" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision,
                  "SMS-BPID:=0", "SMS-NamePrefix:=Dr", "SMS-DelayedSend:=" & strWhen, "SMS-Recp:=0771", "SMS-Recn:=Unknown", "SMS-Recp:=0772", "SMS-Recn:=Unknown",
                  "SMS-Body:=Meet atnoon", "SMS-Name:=Ann Lee"}, Fields(strMails(0)))
    ' After a send the list is empty, the text is blank and Check1 is unchecked, encoded as
    ' "count|text|checked".
    Assert.Equal("0||False", strLeft)
  End Sub

  <Fact>
  Public Sub ANumberTypedButNotAddedIsTheOneRecipientAndNamesTheSubject()
    Dim oRun As New Driver(Driver.Saved)
    ' A number left in Text2 without being added becomes the sole recipient and is named in the
    ' subject.
    oRun.Run(Sub() myFrmRef.Text2.Text = "0779", Send("Hello"))
    Assert.Contains("Subject: SMS Message to 0779" & vbCrLf, oRun.Outbox().Single())
    ' Check1 was never checked, so no SMS-DelayedSend field may appear.
    Assert.DoesNotContain(Fields(oRun.Outbox().Single()), Function(f) f.StartsWith("SMS-DelayedSend"))
  End Sub

  <Fact>
  Public Sub EvaluationSendsOnlyAfterContinueToTheFirstRecipientWithTheMarkedText()
    ' With no saved values the program starts in evaluation mode; the first Answer() dismisses the
    ' "Initialisation" box.
    Dim oRun As New Driver()
    ' A 150-character text shows the evaluation cut, which keeps the first 100 characters.
    Dim strText As String = New String("x"c, 150)
    Dim intAfterFirst As Integer = -1
    oRun.Run(oRun.Answer(), Driver.Recipients("0771", "0772"), Send(strText),
             Sub()
               intAfterFirst = oRun.Outbox().Length
               ' Nothing may be mailed while the OLEval dialog is open; Command1 on it is the
               ' click expected to let the send go on.
               Driver.Open(Of OLEval)().Command1.PerformClick()
             End Sub,
             Send(strText),
             Driver.Recipients("0771"), Send("Again"),
             Sub() Driver.Open(Of OLEval)().Command2.PerformClick())
    Assert.Equal(0, intAfterFirst)
    Dim strMail As String = oRun.Outbox().Single()
    Assert.Contains("Subject: .NET SMS Message (Evaluation)" & vbCrLf, strMail)
    ' Only 0771 may appear although 0772 was also added, and the body is cut to 100 characters
    ' with " EVALUATION COPY ONLY" appended.
    Assert.Equal({"SMS-Recp:=0771", "SMS-Recn:=Unknown", "SMS-Body:=" & New String("x"c, 100) & " EVALUATION COPY ONLY"},
                 Fields(strMail).Where(Function(f) f.StartsWith("SMS-Rec") Or f.StartsWith("SMS-Body")).ToArray())
  End Sub

  <Fact>
  Public Sub SendChecksTextRecipientsAccountAndMailAddressAndSendsNothingWithoutThem()
    Dim oRun As New Driver(Driver.Saved)
    ' Each refused send shows a box that Answer() dismisses before the next step; the checks run
    ' in the order message, recipients, account, mail address, so each step makes one more check
    ' pass.
    oRun.Run(Send(""), oRun.Answer(),
             Send("Hello"), oRun.Answer(),
             Driver.Recipients("0771"), Sub() Account = "", Send("Hello"), oRun.Answer(),
             Sub()
               Account = "acme"
               MailAddress = ""
             End Sub, Send("Hello"), oRun.Answer())
    Assert.Equal({"No Message", "No Recipients", "No Account", "No Mail Address"}, oRun.Boxes)
    Assert.Empty(oRun.Outbox())
  End Sub

  <Fact>
  Public Sub SettingsShowsSavesEncryptsAndAppliesTheValuesAndTheNextStartReadsThem()
    Dim oRun As New Driver(Driver.Saved)
    Dim strShown As String = Nothing
    ' Command5 opens the Settings dialog; Text2 and Text3 hold the password and its confirmation,
    ' Text4 the default contacts folder and Text6 the replacement name.
    oRun.Run(Sub() myFrmRef.Command5.PerformClick(),
             Sub()
               Dim oForm As OLAccount = Driver.Open(Of OLAccount)()
               strShown = String.Join("|", oForm.Text1.Text, oForm.Text2.Text, oForm.Text3.Text, oForm.Text4.Text)
               oForm.Text1.Text = "widgets"
               oForm.Text2.Text = "pw2"
               oForm.Text3.Text = "pw2"
               oForm.Text4.Text = "Suppliers"
               oForm.Text6.Text = "Desk"
               oForm.Command2.PerformClick()
             End Sub,
             Driver.Recipients("0771"), Send("Hi"))
    Assert.Equal("acme|secret|secret|Contacts", strShown)
    ' The password is stored encrypted, not in plain text, so the saved value must equal MyEncrypt
    ' of the new password.
    Assert.Equal(MyEncrypt("pw2"), GetValue("SMSForOutlook", "Password"))
    ' The new account must apply at once, in the very next send, without a restart.
    Assert.Contains("SMS-AccountId:=widgets", Fields(oRun.Outbox().Single()))
    ' A second run reads the saved values again; Password comes back decrypted as "pw2" and the
    ' replacement name as "Desk".
    oRun.Run(Sub() Account = "")
    Assert.Equal({"widgets", "pw2", "Suppliers", "Desk"}, {GetValue("SMSForOutlook", "Account"), Password, DefaultContacts, ReplaceName})
  End Sub

  <Fact>
  Public Sub SettingsRefusesABlankAccountPasswordOrFolderAndPasswordsThatDiffer()
    Dim oRun As New Driver(Driver.Saved)
    ' Save fills the account, password, confirmation and folder boxes and clicks Command2, the
    ' save button.
    Dim Save As Func(Of String, String, String, String, Action) =
      Function(a, p, c, f) Sub()
                             Dim oForm As OLAccount = Driver.Open(Of OLAccount)()
                             oForm.Text1.Text = a
                             oForm.Text2.Text = p
                             oForm.Text3.Text = c
                             oForm.Text4.Text = f
                             oForm.Command2.PerformClick()
                           End Sub
    ' Each refused save shows a box that Answer() dismisses; the dialog stays open for the next
    ' attempt, and differing passwords give "Bad Password".
    oRun.Run(Sub() myFrmRef.Command5.PerformClick(),
             Save("", "pw", "pw", "Contacts"), oRun.Answer(),
             Save("x", "", "", "Contacts"), oRun.Answer(),
             Save("x", "pw", "pw", ""), oRun.Answer(),
             Save("x", "pw", "pv", "Contacts"), oRun.Answer())
    Assert.Equal({"No Account", "No Password", "No Default Contacts", "Bad Password"}, oRun.Boxes)
    ' After four refusals nothing has been written, so the stored account and folder still hold
    ' the values from Driver.Saved.
    Assert.Equal({"acme", "Contacts"}, {GetValue("SMSForOutlook", "Account"), GetValue("SMSForOutlook", "DefaultContacts")})
  End Sub

End Class
