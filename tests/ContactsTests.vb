''' <summary>The Contacts dialog, opened from the main window, on the test store of Driver.</summary>
Public Class ContactsTests

  ''' <summary>
  ''' Clicks the main window's Command2; under Driver.Run the modal dialog it opens stays open, and
  ''' the steps after it act on that dialog.
  ''' </summary>
  Private Shared ReadOnly OpenContacts As Action = Sub() myFrmRef.Command2.PerformClick()
  ''' <summary>The test store with a second list, Crew, in the folder Contacts.</summary>
  Private Shared ReadOnly TwoLists As String = Driver.Store.Replace("</distlist>", "</distlist><distlist id=""11"" name=""Crew""><member id=""21"" /></distlist>")

  Private Shared Function Dialog() As OLContacts
    Return Driver.Open(Of OLContacts)()
  End Function

  ''' <summary>A step that stages the named rows of the left list with Add.</summary>
  Private Shared Function Stage(ByVal ParamArray Names() As String) As Action
    ' Pick selects exactly the named rows and clears the rest, so each Add stages only these
    ' names, taken in the list's row order rather than the order given.
    Return Sub()
             Driver.Pick(Dialog().lvw, Names)
             Dialog().Command1.PerformClick()
           End Sub
  End Function

  <Fact>
  Public Sub OpeningListsTheContactFoldersOfAllStoresAndOpensTheDefaultFolder()
    ' Driver.Saved names Contacts as DefaultContacts, the folder the dialog is expected to open
    ' with.
    Dim oRun As New Driver(Driver.Saved)
    Dim strFolders() As String = Nothing
    Dim strRows() As String = Nothing
    Dim strSelected As String = Nothing
    oRun.Run(OpenContacts, Sub()
                             strFolders = Dialog().List1.Items.Cast(Of String)().ToArray()
                             strSelected = Dialog().List1.Text
                             strRows = Driver.Rows(Dialog().lvw)
                           End Sub)
    ' The three contact folders, from under Mailbox, Mailbox/Projects and Archive, are expected
    ' alphabetically rather than in the store's order Contacts, Suppliers, Old Contacts, and the
    ' mail folders around them are left out.
    Assert.Equal({"Contacts", "Old Contacts", "Suppliers"}, strFolders)
    Assert.Equal("Contacts", strSelected)
    ' Dean, Dan has an empty mobile and gets no row; Brown stays before Adams as in the store, and
    ' the list Team shows its folder's name in the second column.
    Assert.Equal({"Brown, Bob|0771", "Adams, Amy|0773", "Team|Contacts"}, strRows)
    Assert.Empty(oRun.Boxes)
  End Sub

  <Fact>
  Public Sub PickingAnotherFolderLoadsIt()
    Dim oRun As New Driver(Driver.Saved)
    Dim strRows() As String = Nothing
    oRun.Run(OpenContacts, Sub()
                             Dialog().List1.SelectedItem = "Suppliers"
                             strRows = Driver.Rows(Dialog().lvw)
                           End Sub)
    Assert.Equal({"Fox, Fred|0781"}, strRows)
  End Sub

  <Fact>
  Public Sub AddAndADoubleClickStageTheSelectedRowsOnce()
    Dim oRun As New Driver(Driver.Saved)
    ' Written after the constructor's store.xml and before Run, whose Sub Main builds the Outlook
    ' session, so the session reads TwoLists with Crew in Contacts.
    File.WriteAllText(Environment.GetEnvironmentVariable("SMS_OUTLOOK_STORE"), TwoLists)
    Dim strRows() As String = Nothing
    oRun.Run(OpenContacts, Stage("Brown, Bob", "Adams, Amy"), Stage("Brown, Bob"),
             Sub()
               Driver.Pick(Dialog().lvw, "Team")
               Driver.Raise(Dialog().lvw, "OnDoubleClick", EventArgs.Empty)
             End Sub, Stage("Team", "Crew"), Sub() strRows = Driver.Rows(Dialog().lvw2))
    ' Brown staged twice and Team added by Add after its double-click each appear once, in the
    ' order first staged, and Crew follows with its folder.
    Assert.Equal({"Brown, Bob|0771", "Adams, Amy|0773", "Team|Contacts", "Crew|Contacts"}, strRows)
  End Sub

  <Fact>
  Public Sub RemoveAndADoubleClickTakeStagedRowsOff()
    Dim oRun As New Driver(Driver.Saved)
    Dim strRows() As String = Nothing
    oRun.Run(OpenContacts, Stage("Brown, Bob", "Adams, Amy", "Team"),
             Sub()
               ' Remove takes Brown and Team off, and the double-click below takes Adams, leaving
               ' nothing.
               Driver.Pick(Dialog().lvw2, "Brown, Bob", "Team")
               Dialog().Command4.PerformClick()
               Driver.Pick(Dialog().lvw2, "Adams, Amy")
               Driver.Raise(Dialog().lvw2, "OnDoubleClick", EventArgs.Empty)
               strRows = Driver.Rows(Dialog().lvw2)
             End Sub)
    Assert.Empty(strRows)
  End Sub

  <Fact>
  Public Sub AHeaderSortsItsListAndAgainReversesWhileTheOtherListStartsAscending()
    Dim oRun As New Driver(Driver.Saved)
    Dim strRows As New List(Of String())
    ' Builds a step that clicks the first column's header of one list and records that list's rows
    ' just after.
    Dim Click As Func(Of ListView, Action) = Function(oList) Sub()
                                                               Driver.Raise(oList, "OnColumnClick", New ColumnClickEventArgs(0))
                                                               strRows.Add(Driver.Rows(oList))
                                                             End Sub
    oRun.Run(OpenContacts, Stage("Brown, Bob", "Team", "Adams, Amy"),
             Sub() Click(Dialog().lvw)(), Sub() Click(Dialog().lvw)(), Sub() Click(Dialog().lvw2)(),
             Sub()
               ' Column 1 of lvw is sorted, then the folder is reloaded; the check below orders
               ' the rows itself, so only which rows come back is tested, not their order.
               Driver.Raise(Dialog().lvw, "OnColumnClick", New ColumnClickEventArgs(1))
               Dialog().List1.SelectedItem = "Suppliers"
               Dialog().List1.SelectedItem = "Contacts"
               strRows.Add(Driver.Rows(Dialog().lvw))
             End Sub)
    ' The first click sorts ascending, ignoring case: Adams, Amy before Brown, Bob before Team.
    Assert.Equal({"Adams, Amy|0773", "Brown, Bob|0771", "Team|Contacts"}, strRows(0))
    ' A second click on the same header reverses that order.
    Assert.Equal({"Team|Contacts", "Brown, Bob|0771", "Adams, Amy|0773"}, strRows(1))
    ' lvw2, staged as Brown, Team, Adams, sorts ascending on its first click, though lvw was left
    ' descending.
    Assert.Equal({"Adams, Amy|0773", "Brown, Bob|0771", "Team|Contacts"}, strRows(2))
    Assert.Equal({"Adams, Amy|0773", "Brown, Bob|0771", "Team|Contacts"}, strRows(3).OrderBy(Function(strRow) strRow))
  End Sub

  <Fact>
  Public Sub SelectCopiesTheStagedRowsExpandingAListAndSkippingNumbersAlreadyThere()
    Dim oRun As New Driver(Driver.Saved)
    Dim strRows() As String = Nothing
    Dim blnOpen As Boolean = True
    oRun.Run(Driver.Recipients("0771"), OpenContacts, Stage("Brown, Bob", "Team"),
             Sub()
               Dialog().List1.SelectedItem = "Suppliers"
               Stage("Fox, Fred")()
               Dialog().Command2.PerformClick()
             End Sub,
             Sub()
               blnOpen = Application.OpenForms.OfType(Of OLContacts)().Any()
               strRows = Driver.Rows(myFrmRef.ListView1)
             End Sub)
    Assert.False(blnOpen)
    ' The typed 0771 stays first as Unknown; Team gives Brown's 0771, skipped as already there,
    ' nothing for Dean, who has no mobile, and Adams' 0773; Fox, staged after the folder change,
    ' gives 0781.
    Assert.Equal({"Unknown|0771", "Adams, Amy|0773", "Fox, Fred|0781"}, strRows)
    Assert.Empty(oRun.Boxes)
  End Sub

  <Fact>
  Public Sub SelectTakesAListThatOutlookNoLongerFindsFromTheLoadedFolder()
    Dim oRun As New Driver(Driver.Saved)
    Dim strStore As String = Environment.GetEnvironmentVariable("SMS_OUTLOOK_STORE")
    File.WriteAllText(strStore, TwoLists)
    Dim strRows() As String = Nothing
    oRun.Run(OpenContacts, Stage("Team", "Crew"),
             Sub()
               ' Crew is gone from Outlook after the dialog loaded it, and Select shows "dlitem is nothing".
               File.WriteAllText(strStore, Driver.Store)
               ' A fresh session reads the store without Crew, so GetItemFromID now throws for id
               ' 11, while the dialog's rows still come from the store it loaded before.
               olNS = New Microsoft.Office.Interop.Outlook.Application().Session
               Dialog().Command2.PerformClick()
             End Sub, oRun.Answer(), Sub() strRows = Driver.Rows(myFrmRef.ListView1))
    ' Fox, Fred, Crew's only member, still follows Team's two numbers, so Crew's members are
    ' expected from the folder loaded earlier.
    Assert.Equal({"Brown, Bob|0771", "Adams, Amy|0773", "Fox, Fred|0781"}, strRows)
  End Sub

  <Fact>
  Public Sub CancelClosesAndChangesNothing()
    Dim oRun As New Driver(Driver.Saved)
    Dim intRows As Integer = -1
    ' Cancel after staging Brown is expected to leave the main window with no rows.
    oRun.Run(OpenContacts, Stage("Brown, Bob"), Sub() Dialog().Command3.PerformClick(), Sub() intRows = myFrmRef.ListView1.Items.Count)
    Assert.Equal(0, intRows)
  End Sub

  <Fact>
  Public Sub TheGlobalAddressListShowsItsUsersWithAMobileAndItsListsAndContactsBringsTheFoldersBack()
    Dim oRun As New Driver(Driver.Saved)
    Dim strFolders As New List(Of String())
    Dim strRows() As String = Nothing
    oRun.Run(OpenContacts,
             Sub()
               Dialog().Option2.Checked = True
               strFolders.Add(Dialog().List1.Items.Cast(Of String)().ToArray())
               strRows = Driver.Rows(Dialog().lvw)
               Dialog().Option1.Checked = True
               strFolders.Add(Dialog().List1.Items.Cast(Of String)().ToArray())
             End Sub)
    Assert.Equal({"Global Address List"}, strFolders(0))
    ' Kim Lane, without a mobile, is left out; Sales, of type 1, is shown as a list with the
    ' address list's name beside it.
    Assert.Equal({"Ivy Jones|0791", "Jack King|0793", "Sales|Global Address List"}, strRows)
    Assert.Equal({"Contacts", "Old Contacts", "Suppliers"}, strFolders(1))
  End Sub

  <Fact>
  Public Sub SelectExpandsAGlobalAddressListToItsMembersMobiles()
    Dim oRun As New Driver(Driver.Saved)
    Dim strRows() As String = Nothing
    oRun.Run(OpenContacts, Sub() Dialog().Option2.Checked = True, Stage("Sales", "Jack King"),
             Sub() Dialog().Command2.PerformClick(), Sub() strRows = Driver.Rows(myFrmRef.ListView1))
    ' Staging picks Jack, then Sales, in row order; Sales expands to Ivy's 0791 alone, as Kim has
    ' no mobile.
    Assert.Equal({"Jack King|0793", "Ivy Jones|0791"}, strRows)
  End Sub

  <Fact>
  Public Sub TheGlobalAddressListOptionIsOffWithoutOne()
    Dim oRun As New Driver(Driver.Saved)
    ' The store keeps its address list, now named All Users, but has none named Global Address
    ' List, and the option is expected to be disabled.
    File.WriteAllText(Environment.GetEnvironmentVariable("SMS_OUTLOOK_STORE"), Driver.Store.Replace("Global Address List", "All Users"))
    Dim blnEnabled As Boolean = True
    oRun.Run(OpenContacts, Sub() blnEnabled = Dialog().Option2.Enabled)
    Assert.False(blnEnabled)
  End Sub

End Class
