' Main SMS compose window for Outlook. The user builds a recipient list in ListView1, from typed
' numbers via Command1 or through the contacts dialog, and types a message. Command3 packs the
' account settings, recipients and body into key:=value lines, passes them through MyEncrypt and
' sends them as an Outlook mail item through Redemption to MailAddress. OLMain_Load must run
' first: it reads the shared settings (Account, Password, MailAddress, NamePrefix, ReplaceName and
' others) stored under "SMSForOutlook", writing evaluation defaults on first run. Those values
' drive the send checks, the subject, the character counter and whether the settings button is
' visible.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Friend Class OLMain
  Inherits System.Windows.Forms.Form

  Private Const MAX_PIC_SIZE As Integer = 100000
  Private Const MAX_AUDIO_SIZE As Integer = 100000

  ''' <summary>
  ''' Column currently sorted by; its header text carries a two-character "&gt; " or "&lt; " prefix
  ''' that ListView1_ColumnClick strips before marking another column.
  ''' </summary>
  Dim m_SortingColumn As ColumnHeader

  ''' <summary>
  ''' Adds the number typed in Text2 as a recipient named "Unknown"; only items with the "Envelope"
  ''' image are later sent by Command3.
  ''' </summary>
  Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
    Dim oItem As ListViewItem
    If Text2.Text = "" Then Return
    oItem = ListView1.Items.Add("")
    oItem.Text = "Unknown"
    oItem.ImageKey = "Envelope"
    ' Tag is "x", the number, then the item count after adding, e.g. number 0712 as the third item
    ' gives "x07123".
    oItem.Tag = "x" & Text2.Text & CStr(ListView1.Items.Count)
    oItem.SubItems.Add(Text2.Text)
    Text2.Text = ""
    Text1.Focus()
  End Sub


  Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
    Dim oContactsForm As New OLContacts
    ' The button stays disabled while the modal contacts dialog is open, so a second dialog cannot
    ' be opened from it.
    Command2.Enabled = False
    Call oContactsForm.ShowDialog()
    oContactsForm.Dispose()
    Command2.Enabled = True
  End Sub


  Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
    Dim strTXT As String
    Dim intTrialFlag As Short
    Dim oMapi As Object
    Dim oMsg As Object
    Dim oMailItem As Object
    Dim oEval As New OLEval
    Dim oItem As ListViewItem
    Dim strSummary As String
    Dim strToName As String
    Dim intCount As Short

    ' A number left in Text2 with an empty list is added as the sole recipient before validation,
    ' so typing one number and pressing send works.
    If Text2.Text <> "" And ListView1.Items.Count = 0 Then Call Command1_Click(eventSender, eventArgs)

    'Check for trial.
    intTrialFlag = 0

    ' See first if message has been entered
    If Text1.Text = "" Then
      MsgBox("You must enter the message text...", MsgBoxStyle.Exclamation, "No Message")
      Text1.Focus()
      Exit Sub
    End If

    ' Check if valid mobile numbers present
    If ListView1.Items.Count = 0 Then
      MsgBox("There are no recipients to send to...", MsgBoxStyle.Exclamation, "No Recipients")
      Text2.Focus()
      Exit Sub
    End If

    ' Check for account information
    If InStr(LCase(Account), "evaluation", 0) Then
      ' An evaluation account may send only when AllowEvaluation is nonzero; otherwise the OLEval
      ' dialog is shown and the send stops.
      If AllowEvaluation = 0 Then Call oEval.ShowDialog() : oEval.Dispose() : Return
    End If
    ' Reset after each passing check, so every evaluation send needs AllowEvaluation set again.
    AllowEvaluation = 0
    If Account = "" Then
      MsgBox("There is no account information. Please use the settings button and supply the information required and try again...", MsgBoxStyle.Exclamation, "No Account")
      Command5.Focus()
      Exit Sub
    End If

    ' Check for mail address
    If MailAddress = "" Then
      MsgBox("There is no mail address to send to. You need help from the system suppliers and we cannot procede...", MsgBoxStyle.Exclamation, "No Mail Address")
      Exit Sub
    End If

    ' Check if delayed send is ok
    If Check1.CheckState <> CheckState.Unchecked Then
      ' Make sure selected date is within predefined window
    End If

    On Error Resume Next

    ' Failure to create the Redemption SafeMailItem is taken to mean Outlook runs without
    ' Exchange, and the send is abandoned.
    oMsg = CreateObject("Redemption.SafeMailItem")
    If Err.Number <> 0 Then
      MsgBox("You do not appear to be using Outlook with Microsoft Exchange. This version is designed to be used with Outlook and Exchange only. " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "You will need to download and install the stand-alone version if you you wish to send SMS messages.", MsgBoxStyle.Exclamation, "Outlook without Exchange")
      On Error GoTo 0
      Exit Sub
    End If
    On Error GoTo 0

    ' Create a item and modify, save and/or send the item
    oMailItem = oXL.CreateItem(OlItemType.olMailItem)
    ' The Outlook item is wrapped by the Redemption object; all later fields are set through oMsg.
    oMsg.Item = oMailItem

    ' Add recipient
    oMsg.To = MailAddress
    oMsg.Recipients.Add(MailAddress)

    If InStr(LCase(Account), "evaluation", 0) Then
      oMsg.Subject = ".NET SMS Message (Evaluation)"
    Else
      oMsg.Subject = ".NET SMS Message (Multiple recipients)"
    End If

    strTXT = ""

    ' Build the short string
    strSummary = "To: "

    ' The payload is built as CRLF-terminated "SMS-Key:=value" lines, starting with account, key,
    ' program version and a fixed BPID of 0.
    strTXT = strTXT & "SMS-AccountId:=" & Account & Chr(13) & Chr(10)
    strTXT = strTXT & "SMS-SecurityKey:=" & Password & Chr(13) & Chr(10)
    strTXT = strTXT & "SMS-Version:=" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision & Chr(13) & Chr(10)
    strTXT = strTXT & "SMS-BPID:=0" & Chr(13) & Chr(10)

    If NamePrefix <> "" Then
      strTXT = strTXT & "SMS-NamePrefix:=" & NamePrefix & Chr(13) & Chr(10)
    End If
    If ReplaceName <> "" Then
      strTXT = strTXT & "SMS-ReplaceName:=" & ReplaceName & Chr(13) & Chr(10)
    End If
    If Check1.CheckState <> CheckState.Unchecked Then
      ' The delayed-send time is written as "dd MMM, yyyy HH:mm" text from the picker.
      strTXT = strTXT & "SMS-DelayedSend:=" & Me.DateTimePicker1.Value.ToString("dd MMM, yyyy HH:mm") & Chr(13) & Chr(10)
    End If

    intCount = 0

    strToName = ""
    For Each oItem In ListView1.Items
      ' Each list item with the "Envelope" image is a candidate recipient; items with other images
      ' are skipped.
      If oItem.ImageKey = "Envelope" Then
        ' With an evaluation account, intTrialFlag becomes -1 after the first recipient, so only
        ' one recipient is sent; other accounts send to every candidate.
        If (InStr(LCase(Account), "evaluation", 0) <> 0 And intTrialFlag = 0) Or InStr(LCase(Account), "evaluation", 0) = 0 Then
          If intCount = 0 Then
            ' The first recipient's name, or its number when the name is "unknown" in any case,
            ' becomes strToName for the single-recipient subject.
            If Replace(LCase(oItem.Text), Chr(13) & Chr(10), "") <> "unknown" Then
              strToName = Replace(oItem.Text, Chr(13) & Chr(10), "")
            Else
              strToName = Replace(oItem.SubItems(1).Text, Chr(13) & Chr(10), "")
            End If
          End If
          intCount = intCount + 1
          ' Each recipient contributes an SMS-Recp (number) and SMS-Recn (name) line, with CRLF
          ' removed so a value cannot break the line format.
          strTXT = strTXT & "SMS-Recp:=" & Replace(oItem.SubItems(1).Text, Chr(13) & Chr(10), "") & Chr(13) & Chr(10)
          strTXT = strTXT & "SMS-Recn:=" & Replace(oItem.Text, Chr(13) & Chr(10), "") & Chr(13) & Chr(10)
          strSummary = strSummary & oItem.SubItems(1).Text & " (" & oItem.Text & "), "
          intTrialFlag = -1
        End If
      End If
    Next
    ' A single recipient replaces the multiple-recipients subject set above; the evaluation subject
    ' stays.
    If intCount = 1 And InStr(LCase(Account), "evaluation", 0) = 0 Then oMsg.Subject = "SMS Message to " & strToName


    If InStr(LCase(Account), "evaluation", 0) <> 0 Then
      If Len(Text1.Text) > 100 Then
        ' Evaluation messages over 100 characters are cut to 100 before the marker is appended,
        ' e.g. 130 characters become 100 plus " EVALUATION COPY ONLY".
        Text1.Text = Text1.Text.Substring(0, 100) & " EVALUATION COPY ONLY"
      Else
        Text1.Text = Text1.Text & " EVALUATION COPY ONLY"
      End If
    End If

    strSummary = strSummary & Chr(13) & Chr(10) & "Message: " & Replace(Text1.Text, Chr(13) & Chr(10), "") & Chr(13) & Chr(10)

    strTXT = strTXT & "SMS-Body:=" & Replace(Text1.Text, Chr(13) & Chr(10), "") & Chr(13) & Chr(10)
    strTXT = strTXT & "SMS-Name:=" & GlobName & Chr(13) & Chr(10)

    ' The body holds the readable summary first, then the MyEncrypt output of the payload between
    ' start and end marker lines.
    oMsg.Body = strSummary & "=====Start TxT encryption======" & Chr(13) & Chr(10) & MyEncrypt(strTXT) & Chr(13) & Chr(10) & "=====End TxT encryption======"

    ' Send the message and clean up
    oMsg.Save()
    oMsg.Send()

    ' Errors are ignored here because the message is already sent; DeliverNow only asks for
    ' immediate delivery.
    On Error Resume Next
    oMapi = CreateObject("Redemption.MAPIUtils")
    oMapi.DeliverNow()
    oMapi.Cleanup()
    On Error GoTo 0

    ' The form is reset only after a send attempt; every early exit above keeps the user's input.
    ListView1.Items.Clear()
    Text1.Text = ""
    Text2.Text = ""
    Text2.Focus()
    Check1.CheckState = CheckState.Unchecked

  End Sub


  Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click

    Me.Close()

  End Sub


  Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click
    Dim oAccountForm As New OLAccount
    Command5.Enabled = False
    Call oAccountForm.ShowDialog()
    oAccountForm.Dispose()
    Command5.Enabled = True
  End Sub


  Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
    Dim xx As Integer
    ' Selected items are removed from the last index down, since each removal also drops the item
    ' from SelectedItems and would shift later positions.
    For xx = ListView1.SelectedItems.Count - 1 To 0 Step -1
      ListView1.Items.RemoveAt(ListView1.SelectedItems(xx).Index)
    Next
    ' Re-sorts with whatever sorter the column clicks last set.
    ListView1.Sort()
  End Sub


  Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
    Dim oTemplateForm As New OLTSSMSTemplates
    Call oTemplateForm.ShowDialog()
    oTemplateForm.Dispose()
  End Sub


  Private Sub OLMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    ChDir(AppPath)

    ' GlobName is the Outlook user's display name; it is sent as SMS-Name and counted by the
    ' character counter.
    GlobName = olNS.CurrentUser.Name

    Label1.Text = "Message (max. 160 chars)"

    ListView1.View = System.Windows.Forms.View.Details


    Dim Holder As String
    Account = ""

    Account = GetValue("SMSForOutlook", "Account")
    ' An empty Account means first run for this Windows user: the key is created and filled with
    ' evaluation defaults, then read back below.
    If Account = "" Then

      Dim i As Integer

      i = CreateNewKey("SMSForOutlook")
      i = SetValue("SMSForOutlook", "Account", "Evaluation")
      i = SetValue("SMSForOutlook", "NamePrefix", "")
      i = SetValue("SMSForOutlook", "ReplaceName", "")
      i = SetValue("SMSForOutlook", "Password", "Unknown")
      i = SetValue("SMSForOutlook", "DefaultContacts", "Contacts")
      i = SetValue("SMSForOutlook", "MailAddress", "sms@sms.example")
      i = SetValue("SMSForOutlook", "MasterDom", "sms@sms.example")
      i = SetValue("SMSForOutlook", "NewBar", "0")
      i = SetValue("SMSForOutlook", "ShowAccount", "1")
      Holder = "1"
      MsgBox("The application has been initialised for the current Windows user account..." & Chr(13) & Chr(10) & "You are in evaluation mode..." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "You will need to enter your account information via the settings button...", MsgBoxStyle.Exclamation, "Initialisation")
    End If
    Account = GetValue("SMSForOutlook", "Account")
    Password = GetValue("SMSForOutlook", "Password")
    ' The stored password is decrypted unless it is empty or the "Unknown" placeholder written on
    ' first run.
    If Password <> "" Then If Password <> "Unknown" Then Password = MyDecrypt(Password)
    MailAddress = GetValue("SMSForOutlook", "MailAddress")
    DefaultContacts = GetValue("SMSForOutlook", "DefaultContacts")
    NamePrefix = GetValue("SMSForOutlook", "NamePrefix")
    ReplaceName = GetValue("SMSForOutlook", "ReplaceName")
    MasterDom = GetValue("SMSForOutlook", "MasterDom")
    Holder = GetValue("SMSForOutlook", "ShowAccount")

    ' ShowAccount set to "0" hides the settings button, so account details cannot be edited from
    ' this form.
    If Holder = "0" Then
      Command5.Visible = False
    End If

    ' The delayed-send picker defaults to 24 hours ahead and is limited to the window from now to
    ' two months ahead.
    DateTimePicker1.Value = DateAdd(DateInterval.Hour, 24, Now).ToString("dd MMM, yyyy HH:mm")
    DateTimePicker1.MaxDate = DateAdd(DateInterval.Month, 2, Now).ToString("dd MMM, yyyy HH:mm")
    DateTimePicker1.MinDate = Now.ToString("dd MMM, yyyy HH:mm")

    Me.Text = Me.Text & " " & String.Format("Version {0}", My.Application.Info.Version.ToString)

    Text2.Focus()
  End Sub

  
  Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
    If ReplaceName = "" Then
      ' The count approximates the sent length: sender name plus prefix plus one separator plus
      ' the message with each CRLF counted as one space, e.g. a 7-character name, no prefix and
      ' "Hi" gives 10.
      Label5.Text = "Used : " & Len(GlobName) + Len(NamePrefix) + 1 + Len(Replace(Text1.Text, Chr(13) & Chr(10), " ")) & " chars (incl. EMail name)"
    Else
      ' When ReplaceName is set it stands in for both the user name and the prefix in the count.
      Label5.Text = "Used : " & Len(ReplaceName) + 1 + Len(Replace(Text1.Text, Chr(13) & Chr(10), " ")) & " chars (incl. EMail name)"
    End If
  End Sub


  Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

    ' Clicking the same column toggles the order based on its "> " prefix; a different column
    ' always starts ascending.
    Dim ch As ColumnHeader = ListView1.Columns(e.Column)
    Dim sort_order As SortOrder
    If m_SortingColumn Is Nothing Then
      ' New column. Sort ascending.
      sort_order = SortOrder.Ascending
    Else
      ' See if this is the same column.
      If ch.Equals(m_SortingColumn) Then
        ' Same column. Switch the sort order.
        If m_SortingColumn.Text.StartsWith("> ") Then
          ' A "> " prefix means ascending is shown, so this click switches to descending.
          sort_order = SortOrder.Descending
        Else
          sort_order = SortOrder.Ascending
        End If
      Else
        ' New column. Sort ascending.
        sort_order = SortOrder.Ascending
      End If

      ' Remove the old sort indicator.
      m_SortingColumn.Text = _
        m_SortingColumn.Text.Substring(2)
    End If

    ' Display the new sort order.
    m_SortingColumn = ch
    If sort_order = SortOrder.Ascending Then
      ' The prefix added here is what the next click on this column reads to choose the order.
      m_SortingColumn.Text = "> " & m_SortingColumn.Text
    Else
      m_SortingColumn.Text = "< " & m_SortingColumn.Text
    End If

    ' Create a comparer.
    ListView1.ListViewItemSorter = New OLListViewSort.clsListviewSorter(e.Column, sort_order)

    ' Sort.
    ListView1.Sort()
  End Sub

End Class
