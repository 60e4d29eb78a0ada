''' <summary>The main window's own jobs: the start, the recipients list and the character count.</summary>
Public Class MainWindowTests

  <Fact>
  Public Sub FirstRunWritesTheEvaluationDefaultsAndTheTitleCarriesTheVersion()
    Dim oRun As New Driver()
    Dim strTitle As String = Nothing
    ' The title is read inside the run, while the main window is open, and only checked after Run
    ' returns; the one expected box is the "Initialisation" prompt, which Answer() dismisses.
    oRun.Run(oRun.Answer(), Sub() strTitle = myFrmRef.Text)
    Assert.Equal({"Initialisation"}, oRun.Boxes)
    Assert.Equal("Evaluation", GetValue("SMSForOutlook", "Account"))
    Assert.Equal("Unknown", GetValue("SMSForOutlook", "Password"))
    Assert.Equal("Contacts", GetValue("SMSForOutlook", "DefaultContacts"))
    ' The first run is expected to write these evaluation defaults to the SMSForOutlook section,
    ' so that a later start finds them there.
    Assert.Equal("sms@sms.example", GetValue("SMSForOutlook", "MailAddress"))
    ' The pattern wants exactly four dot-separated numeric parts after the fixed prefix, so a
    ' title with three parts or a suffix fails.
    Assert.Matches("^SMS for Outlook - Version \d+\.\d+\.\d+\.\d+$", strTitle)
    ' GlobName is the sender name; the send tests see the same value as the SMS-Name field.
    Assert.Equal("Ann Lee", GlobName)
  End Sub

  <Fact>
  Public Sub LaterRunReadsTheSavedSettingsBack()
    Dim oRun As New Driver(Driver.Saved.Concat({"NamePrefix", "Dr", "ReplaceName", "Office"}).ToArray())
    Dim blnSettings As Boolean
    oRun.Run(Sub() blnSettings = myFrmRef.Command5.Visible)
    ' With saved values present, no "Initialisation" box is expected, so no Answer() is queued.
    Assert.Empty(oRun.Boxes)
    Assert.Equal({"acme", "secret", "Contacts", "gateway@sms.example", "Dr", "Office"}, {Account, Password, DefaultContacts, MailAddress, NamePrefix, ReplaceName})
    Assert.True(blnSettings)
  End Sub

  <Fact>
  Public Sub ShowAccountZeroHidesSettings()
    Dim oRun As New Driver(Driver.Saved.Concat({"ShowAccount", "0"}).ToArray())
    ' Starting at True means the test fails if the lambda never runs and never reads Command5.
    Dim blnSettings As Boolean = True
    oRun.Run(Sub() blnSettings = myFrmRef.Command5.Visible)
    Assert.False(blnSettings)
  End Sub

  <Fact>
  Public Sub AddMobileAddsTheTypedNumberAndAnEmptyBoxAddsNothing()
    Dim oRun As New Driver(Driver.Saved)
    Dim strRows() As String = Nothing
    Dim strBox As String = Nothing
    ' The second number is empty, so only one row may appear; rows read as "name|number", and a
    ' number with no matching contact gets the name "Unknown"; Text2 must also be cleared after
    ' each add.
    oRun.Run(Driver.Recipients("0771", ""), Sub()
                                               strRows = Driver.Rows(myFrmRef.ListView1)
                                               strBox = myFrmRef.Text2.Text
                                             End Sub)
    Assert.Equal({"Unknown|0771"}, strRows)
    Assert.Equal("", strBox)
  End Sub

  <Fact>
  Public Sub RemoveTakesOffTheSelectedRecipients()
    Dim oRun As New Driver(Driver.Saved)
    Dim strRows() As String = Nothing
    oRun.Run(Driver.Recipients("0771", "0772", "0773"), Sub()
                                                           myFrmRef.ListView1.Items(0).Selected = True
                                                           myFrmRef.ListView1.Items(2).Selected = True
                                                           ' With the first and third rows selected, Command6
                                                           ' should leave only the middle number, "0772".
                                                           myFrmRef.Command6.PerformClick()
                                                           strRows = Driver.Rows(myFrmRef.ListView1)
                                                         End Sub)
    Assert.Equal({"Unknown|0772"}, strRows)
  End Sub

  <Fact>
  Public Sub AHeaderSortsTheRecipientsAndTheSameHeaderAgainReverses()
    Dim oRun As New Driver(Driver.Saved)
    Dim strFirst() As String = Nothing
    Dim strSecond() As String = Nothing
    Dim strHeader As String = Nothing
    Dim strAdded() As String = Nothing
    oRun.Run(Driver.Recipients("0772", "0773", "0771"),
             Sub()
               ' The header click is raised through Driver.Raise; column 1 holds the numbers, so
               ' the first click sorts 0772, 0773, 0771 ascending and the second click on the same
               ' column reverses it.
               Driver.Raise(myFrmRef.ListView1, "OnColumnClick", New ColumnClickEventArgs(1))
               strFirst = Driver.Rows(myFrmRef.ListView1)
               Driver.Raise(myFrmRef.ListView1, "OnColumnClick", New ColumnClickEventArgs(1))
               strSecond = Driver.Rows(myFrmRef.ListView1)
               ' After the second click the header is expected to read "< Mobile", the marker for
               ' a reversed sort.
               strHeader = myFrmRef.ListView1.Columns(1).Text
             End Sub,
             Driver.Recipients("0774"),
             Sub() strAdded = Driver.Rows(myFrmRef.ListView1))
    Assert.Equal({"Unknown|0771", "Unknown|0772", "Unknown|0773"}, strFirst)
    Assert.Equal({"Unknown|0773", "Unknown|0772", "Unknown|0771"}, strSecond)
    Assert.Equal("< Mobile", strHeader)
    ' The rows after adding 0774 are sorted before comparing, so the test fixes which rows exist
    ' but not where the new one lands.
    Assert.Equal({"Unknown|0771", "Unknown|0772", "Unknown|0773", "Unknown|0774"}, strAdded.OrderBy(Function(strRow) strRow))
  End Sub

  <Fact>
  Public Sub TheCountTakesTheSenderNameOrItsReplacementAndALineBreakAsOne()
    Dim oRun As New Driver(Driver.Saved)
    Dim strCounts As New List(Of String)
    oRun.Run(Sub()
               ' The expected counts fit this rule: message length with CrLf counted as one
               ' character, plus the sender name, plus one. "Hi" + CrLf + "there" is 2+1+5 = 8,
               ' "Ann Lee" is 7, so 8+7+1 = 16.
               myFrmRef.Text1.Text = "Hi" & vbCrLf & "there"
               strCounts.Add(myFrmRef.Label5.Text)
               ' ReplaceName is set before the text changes because the label is only read back
               ' after the next text change; "Hello" 5 + "Office" 6 + 1 = 12.
               ReplaceName = "Office"
               myFrmRef.Text1.Text = "Hello"
               strCounts.Add(myFrmRef.Label5.Text)
             End Sub)
    Assert.Equal({"Used : 16 chars (incl. EMail name)", "Used : 12 chars (incl. EMail name)"}, strCounts)
  End Sub

End Class
