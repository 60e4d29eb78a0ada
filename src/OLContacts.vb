Option Strict Off
Option Explicit On

#If redemp <> 0 Then
Imports Redemption
#End If
Imports Microsoft.Office.Interop
''' <summary>
''' Rows in lvw and lvw2 keep an entry ID in Tag. SubItems(1) holds the mobile number, or for
''' distribution lists the name of their source, which Command2_Click uses to choose how to expand
''' them.
''' </summary>
Friend Class OLContacts
	Inherits System.Windows.Forms.Form
	Dim objFolder As Outlook.MAPIFolder
	Dim objItem As Outlook.ContactItem
	''' <summary>
	''' This is -1 while DoContacts selects the default folder, so the SelectedIndexChanged that
	''' SetSelected raises does not load it again. It is 0 otherwise.
	''' </summary>
	Dim NoLoad As Integer
	'UPGRADE_INFO (#2041): A sort was added to the code. Manually move the code where needed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim itmExists As Object
        Dim Newitm As System.Windows.Forms.ListViewItem
        Dim li As ListViewItem
		
		For Each li In lvw.Items
			If li.Selected Then
				' FindItemWithText throws when startIndex 0 is not a valid index, so an empty list
				' must not be searched. Its match is a case-insensitive prefix match on any
				' column. Lists share their source's name in the second column, so a list is
				' looked for by the entry ID in Tag.
				If lvw2.Items.Count <> 0 Then
					If li.ImageKey = "Distribution" Then
						itmExists = lvw2.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(oItm) oItm.Tag = li.Tag)
					Else
						itmExists = lvw2.FindItemWithText(li.SubItems(1).Text, True, 0)
					End If
				End If
				
				If itmExists Is Nothing Then
					'UPGRADE_WARNING: Couldn't resolve default property of object Newitm. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					Newitm = lvw2.Items.Add("")
					Newitm.Text = li.Text
					Newitm.ImageKey = li.ImageKey
					Newitm.Tag = li.Tag
					Newitm.SubItems.Add(li.SubItems(1).Text)
				End If
			End If
		Next 
		
	End Sub
	
	''' <summary>
	''' This moves every staged row into myFrmRef.ListView1. GAL lists are expanded through
	''' Redemption, Outlook lists through their members' entry IDs, and plain rows are copied. A
	''' number already present in ListView1 is not added again.
	''' </summary>
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		
		Dim GalEntry As Object
		Dim entryid As String
		Dim findItm As Object
		Dim entries As Object
		Dim olItm As Object
		Dim dlItem As Object
		'UPGRADE_WARNING: Early binding to Email object will not occur because object Olua has not been defined. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="93BE149A-2200-4CDC-8784-4610CCDB29B5"'
		Dim Olua As New Outlook.Application
		'UPGRADE_WARNING: Early binding to Email will not occur because variable Email has not been defined. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="93BE149A-2200-4CDC-8784-4610CCDB29B5"'
		Dim Email As Object
		'UPGRADE_WARNING: Early binding to MAPIUtils will not occur because object mapi has not been defined. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="93BE149A-2200-4CDC-8784-4610CCDB29B5"'
		Dim Mapi As Object
		Dim DL As Redemption.SafeDistList
		Dim contact As Object
		Dim mobphone As String
		Dim al As Redemption.AddressEntry
		Dim als As Redemption.AddressEntries
		Dim AdrLists As Redemption.AddressLists
		Dim adrList As Redemption.AddressList
		Dim Newitm As System.Windows.Forms.ListViewItem
		Dim value As Object
        Dim propTag As Object
        Dim li As ListViewItem
		Dim cnt, alCnt As Integer
		Dim sType As Object

        For Each li In lvw2.Items
            ' Only Option2_CheckedChanged produces this pair. Lists from contact folders carry
            ' their folder name in the second column instead.
            If (li.ImageKey = "Distribution" And li.SubItems(1).Text = "Global Address List") Then
                AdrLists = CreateObject("redemption.addresslists")
                For cnt = 0 To (AdrLists.Count - 1)
                    adrList = AdrLists.Item(cnt)
                    If LCase(adrList.Name) = "global address list" Then
                        als = adrList.AddressEntries
                        For alCnt = 0 To (als.Count - 1)
                            al = als.Item(alCnt)
                            ' The list is found again by display name, not by the ID stored in
                            ' Tag. The first entry with that name is used.
                            If al.Name = li.Text Then
                                ' check all entries of DL for Phone numbers then add to AddressBook
                                For Each GalEntry In al.Members
                                    ' Members without a mobile number are skipped. &H3A1C001E is
                                    ' the mobile number tag named in the comment further down.
                                    If GalEntry.Fields(&H3A1C001E) <> "" Then
                                        If Not IsDBNull(GalEntry.Fields(&H3A1C001E)) Then
                                            If myFrmRef.ListView1.Items.Count <> 0 Then
                                                findItm = myFrmRef.ListView1.FindItemWithText(GalEntry.Fields(&H3A1C001E), True, 0)
                                            End If
                                            If findItm Is Nothing Then
                                                Newitm = myFrmRef.ListView1.Items.Add("")
                                                Newitm.Text = GalEntry.name
                                                Newitm.ImageKey = "Envelope"
                                                Newitm.Tag = GalEntry.id
                                                Newitm.SubItems.Add(GalEntry.Fields(&H3A1C001E))
                                            End If
                                        End If
                                    End If
                                Next
                                Exit For
                            End If
                        Next
                        ' The search stops at the first address list named "global address list",
                        ' compared case-insensitively.
                        Exit For
                    End If
                Next
            ElseIf li.ImageKey = "Distribution" Then

                ' Resume Next covers this whole branch up to the GoTo 0. A member that fails to
                ' resolve is skipped and the loop carries on. A failed GetItemFromID leaves dlItem
                ' as Nothing, and the colDistList lookup below is then used instead. A failed
                ' assignment keeps the old value, so the previous list's item and members are
                ' cleared first.
                On Error Resume Next
                dlItem = Nothing
                entries = New Object() {}
                Mapi = CreateObject("Redemption.MAPIUtils")
                DL = CreateObject("Redemption.SafeDistList")
                dlItem = olNS.GetItemFromID(li.Tag)
                If dlItem Is Nothing Then
                    MsgBox("dlitem is nothing")
                End If
                ' This falls back to the DistListItems that Loadfolder cached in colDistList,
                ' matched by EntryID.
                If dlItem Is Nothing Then
                    ' we have a dist list
                    For Each olItm In colDistList
                        If olItm.EntryID = li.Tag Then
                            dlItem = olItm
                            Exit For
                        End If
                    Next
                End If

                'see outlook_objects.odl       or MAPIDefs.h
                value = &H3A1C001E ' PR_MOBILE_TELEPHONE_NUMBER
                sType = &H1102S ' PT_MV_BINARY
                DL.Item = dlItem
                ' The GUID and ID are passed as given. The type bits of the returned tag are set
                ' on the next line.
                propTag = DL.GetIDsFromNames("{00062004-0000-0000-C000-000000000046}", &H8055S)
                ' The property type goes in the low word of the tag. OR-ing in &H1102 makes Fields
                ' return an array with one binary entry per list member, which is then walked with
                ' LBound and UBound.
                propTag = propTag Or sType

                entries = DL.Fields(propTag)
                For cnt = LBound(entries) To UBound(entries)

                    ' Each binary member entry becomes a hex string so its prefix can be compared
                    ' as text.
                    Email = Mapi.HrArrayToString(entries(cnt))

                    entryid = CStr(Email)
                    ' Only members whose hex string begins with this fixed 42-character prefix are
                    ' resolved; everything after the prefix is used as the contact's Outlook entry
                    ' ID, and other members are ignored. Mid is 1-based and Substring is 0-based,
                    ' so Mid(x, 1, 42) covers characters 1 to 42 and Substring(42) starts at
                    ' character 43.
                    If Mid(entryid, 1, 42) = "00000000C091ADD3519DCF11A4A900AA0047FAA4C3" Then
                        entryid = entryid.Substring(42)
                        ' The contact is looked up through the Outlook.Application created in this
                        ' method, not through olNS.
                        contact = Olua.Application.Session.GetItemFromID(entryid)

                        mobphone = CStr(contact.MobileTelephoneNumber)
                        If mobphone <> "" Then
                            If Not IsDBNull(mobphone) Then

                                ' Check for existing items
                                If myFrmRef.ListView1.Items.Count <> 0 Then
                                    findItm = myFrmRef.ListView1.FindItemWithText(mobphone, True, 0)
                                End If
                                'If it's already in the list don't add it again
                                If findItm Is Nothing Then
                                    'UPGRADE_WARNING: Couldn't resolve default property of object Newitm. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                    Newitm = myFrmRef.ListView1.Items.Add("")
                                    ' FileAs can contain line breaks, and they are removed so the
                                    ' name fits on one row.
                                    Newitm.Text = Replace(contact.FileAs, vbCrLf, "")
                                    Newitm.ImageKey = "Envelope"
                                    Newitm.Tag = contact.Entryid
                                    Newitm.SubItems.Add(mobphone)
                                End If
                            End If
                        End If
                    End If
                Next
                On Error GoTo 0
            Else
                'Add mobile number of the selected contact
                If myFrmRef.ListView1.Items.Count <> 0 Then
                    ' For plain contacts the number comes from the staged row; Outlook is not read
                    ' again.
                    findItm = myFrmRef.ListView1.FindItemWithText(li.SubItems(1).Text, True, 0)
                End If

                'If it's not already in the list add it
                If findItm Is Nothing Then
                    Newitm = myFrmRef.ListView1.Items.Add("")
                    Newitm.Text = li.Text
                    Newitm.ImageKey = li.ImageKey
                    Newitm.Tag = li.Tag
                    Newitm.SubItems.Add(li.SubItems(1).Text)

                End If
            End If
        Next
		
		' ListView1 has already been changed at this point; the form closes without setting a
		' DialogResult.
		Me.Close()
		
	End Sub
	
	Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
		Me.Close()
	End Sub
	
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		'UPGRADE_ISSUE: ListView property lvw2.Item was not upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
        Dim i As Integer
        ' This walks backwards because each removal shrinks SelectedItems. A forward walk would
        ' skip items or index past the end.
        For i = lvw2.SelectedItems.Count - 1 To 0 Step -1
            lvw2.Items.RemoveAt(lvw2.SelectedItems(i).Index)
        Next
        ' This re-sorts using whatever ListViewItemSorter the last header click set.
        lvw2.Sort()

	End Sub
	
	Private Sub OLContacts_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		lvw.View = System.Windows.Forms.View.Details
		lvw2.View = System.Windows.Forms.View.Details
		
		'Check if the config allows the gal lookup
		Dim bln As Short
		'UPGRADE_WARNING: Couldn't resolve default property of object IsGAL(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		bln = IsGAL
		' IsGAL returns a Boolean inside an Object, so in this Short True becomes -1 and False
		' becomes 0. Only 0 is tested.
		If bln = 0 Then
			Option2.Enabled = False
		End If
		
		DoContacts()
		
	End Sub
	
	Public Sub DoContacts()
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        '------------------------------------------------------------------------
        'Get the list of Folders first, and then select the default folder
        '------------------------------------------------------------------------
        GetAllContactsFolders()

        ' The wait cursor covers only the folder walk. Loading the folder runs with the arrow
        ' cursor.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow

        'Loads Folder set as Default Contacts Folder in options
        Loadfolder(DefaultContacts)

        Dim cnt As Short
        For cnt = 0 To List1.Items.Count - 1

            If LCase(List1.Items(cnt)) = LCase(DefaultContacts) Then
                ' The load done by the SetSelected line below would otherwise be triggered by the
                ' selection change as well.
                NoLoad = -1
                List1.SetSelected(cnt, True)
                Loadfolder(DefaultContacts)
                NoLoad = 0
                Exit For

            End If

        Next

	End Sub
	
	''' <summary>
	''' This clears lvw and fills it from the folder whose Name equals fname by plain = comparison.
	''' If no folder matches, lvw is left empty. Contacts are listed only when they have a mobile
	''' number. Distribution lists are always listed, with the folder name as their second column.
	''' </summary>
	Public Sub Loadfolder(ByRef fname As String)
		
		lvw.Items.Clear()
		Dim cnt As Short
		'UPGRADE_WARNING: Couldn't resolve default property of object olFolder. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Dim olFolder As Object
		'UPGRADE_WARNING: Couldn't resolve default property of object olItms. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Dim olItms As Object
		'UPGRADE_WARNING: Couldn't resolve default property of object oItm. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Dim oItm As Object
		Dim DLImgPath As String
		Dim DLItem As Outlook.DistListItem
		Dim oDLitem As Outlook.DistListItem
		Dim itmid As Object
        Dim alreadythere As Short
        Dim newItem As System.Windows.Forms.ListViewItem
        Dim objContact As Outlook.ContactItem
        Dim i As Integer = 1
        For Each olFolder In colAdressFolders

            If olFolder.Name = fname Then


                'UPGRADE_WARNING: Couldn't resolve default property of object olFolder.Items. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                For Each oItm In olFolder.Items
                    If TypeOf oItm Is Outlook.ContactItem Then
                        objContact = oItm
                        If objContact.MobileTelephoneNumber <> "" Then
                            If Not IsDBNull(objContact.MobileTelephoneNumber) Then

                                newItem = lvw.Items.Add("")

                                'Set up first column
                                newItem.Text = objContact.FileAs
                                newItem.ImageKey = "Envelope"

                                newItem.Tag = objContact.EntryID

                                'Set up second column
                                newItem.SubItems.Add(objContact.MobileTelephoneNumber)

                            End If
                        End If

                    ElseIf TypeOf oItm Is Outlook.DistListItem Then
                        Dim DlistItm As Outlook.DistListItem
                        DlistItm = oItm

                        newItem = lvw.Items.Add("")

                        'Set up first column
                        newItem.Text = DlistItm.DLName
                        newItem.ImageKey = "Distribution"

                        newItem.Tag = DlistItm.EntryID

                        'Set up second column
                        newItem.SubItems.Add(olFolder.Name)
                        ' colDistList outlives each call and this folder can be loaded many times,
                        ' so lists are added only once per EntryID.
                        alreadythere = 0

                        For Each oDLitem In colDistList
                            If oDLitem.EntryID = DlistItm.EntryID Then
                                alreadythere = 1
                                Exit For
                            End If
                        Next

                        If alreadythere = 0 Then
                            colDistList.Add(DlistItm)
                        End If
                    End If
                Next
                ' Only the first folder with this name is loaded, even when List1 shows the same
                ' name more than once.
                Exit For
            End If
            i = i + 1
        Next
    End Sub
	
    Private Sub lvw_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvw.DoubleClick

        ' A double-click runs the same path as the Add button; the one on lvw2 runs Remove.
        Call Command1_Click(Command1, New System.EventArgs())


    End Sub
	
    Private Sub lvw2_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvw2.DoubleClick

        Call Command4_Click(Command4, New System.EventArgs())

    End Sub

	''' <summary>
	''' This is shared by lvw and lvw2. Sort state lives only in the "&gt; " or "&lt; " prefix of
	''' the header text. For example, clicking Name repeatedly shows "&gt; Name", then "&lt; Name",
	''' then "&gt; Name". Clicking a column in the other list view strips the old prefix and starts
	''' ascending.
	''' </summary>
	Private m_SortingColumn As ColumnHeader
	
	Private Sub lvw_ColumnClick(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvw.ColumnClick

		' Get the new sorting column.
		Dim new_sorting_column As System.Windows.Forms.ColumnHeader = lvw.Columns.Item(e.Column)
		
		' Figure out the new sorting order.
		Dim sort_order As System.Windows.Forms.SortOrder
		If m_SortingColumn Is Nothing Then
			' New column. Sort ascending.
			sort_order = System.Windows.Forms.SortOrder.Ascending
		Else
			' See if this is the same column.
			If new_sorting_column.Equals(m_SortingColumn) Then
				' Same column. Switch the sort order.
				If m_SortingColumn.Text.StartsWith("> ") Then
					sort_order = System.Windows.Forms.SortOrder.Descending
				Else
					sort_order = System.Windows.Forms.SortOrder.Ascending
				End If
			Else
				' New column. Sort ascending.
				sort_order = System.Windows.Forms.SortOrder.Ascending
			End If
			
			' Remove the old sort indicator.
			m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
		End If
		
		' Display the new sort order.
		m_SortingColumn = new_sorting_column
		If sort_order = System.Windows.Forms.SortOrder.Ascending Then
			m_SortingColumn.Text = "> " & m_SortingColumn.Text
		Else
			m_SortingColumn.Text = "< " & m_SortingColumn.Text
		End If
		
		' Create a comparer.
        lvw.ListViewItemSorter = New OLListViewSort.clsListviewSorter(e.Column, sort_order)

		
		' Sort.
		lvw.Sort()
	End Sub
	
	''' <summary>
	''' This uses the same logic as lvw_ColumnClick and shares m_SortingColumn with it.
	''' </summary>
	Private Sub lvw2_ColumnClick(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvw2.ColumnClick
		
		' Get the new sorting column.
		Dim new_sorting_column As System.Windows.Forms.ColumnHeader = lvw2.Columns.Item(e.Column)
		
		' Figure out the new sorting order.
		Dim sort_order As System.Windows.Forms.SortOrder
		If m_SortingColumn Is Nothing Then
			' New column. Sort ascending.
			sort_order = System.Windows.Forms.SortOrder.Ascending
		Else
			' See if this is the same column.
			If new_sorting_column.Equals(m_SortingColumn) Then
				' Same column. Switch the sort order.
				If m_SortingColumn.Text.StartsWith("> ") Then
					sort_order = System.Windows.Forms.SortOrder.Descending
				Else
					sort_order = System.Windows.Forms.SortOrder.Ascending
				End If
			Else
				' New column. Sort ascending.
				sort_order = System.Windows.Forms.SortOrder.Ascending
			End If
			
			' Remove the old sort indicator.
			m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
		End If
		
		' Display the new sort order.
		m_SortingColumn = new_sorting_column
		If sort_order = System.Windows.Forms.SortOrder.Ascending Then
			m_SortingColumn.Text = "> " & m_SortingColumn.Text
		Else
			m_SortingColumn.Text = "< " & m_SortingColumn.Text
		End If
		
		' Create a comparer.
        lvw2.ListViewItemSorter = New OLListViewSort.clsListviewSorter(e.Column, sort_order)

		
		' Sort.
		lvw2.Sort()
	End Sub
	'End Sort Code
	
    Public Sub GetAllContactsFolders()
        ' avoid reloading the folders each time this is called:
        ' check if they were loaded previously

        List1.Items.Clear()
        Dim cnt As Short = 1
        Dim i As Integer


        ' Folders and colDistList are built only when colAdressFolders is Nothing. Later calls
        ' just refill List1 from the cached collection.
        If colAdressFolders Is Nothing Then

            colAdressFolders = New Collection
            colDistList = New Collection

            ' The top-level folders are the store roots. Only their subfolders are tested for the
            ' contact item type, through RecursiveSearch.
            Dim olFolders As Object = olNS.Folders
            objFolder = olFolders.GetFirst()

            While Not (objFolder Is Nothing)
                ' DoEvents keeps the dialog responsive during the walk, but it also lets other
                ' form events run while the collections are half built.
                System.Windows.Forms.Application.DoEvents()

                'UPGRADE_WARNING: Couldn't resolve default property of object objFolder. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'

                On Error Resume Next
                ' A store whose Folders cannot be read is skipped instead of ending the walk.
                cnt = objFolder.Folders.Count
                If Err.Number = 0 Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object objFolder.Folders.Count. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    For i = 1 To objFolder.Folders.Count
                        'UPGRADE_WARNING: Couldn't resolve default property of object objFolder.Folders. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        Call RecursiveSearch(objFolder.Folders.Item(i), colAdressFolders)
                    Next
                End If
                On Error GoTo 0

                objFolder = olFolders.GetNext()

            End While

        End If

        cnt = 1
        For Each objFolder In colAdressFolders
            List1.Items.Add(objFolder.Name)
            cnt = cnt + 1
        Next
    End Sub
    
	
	''' <summary>
	''' This is a depth-first walk that adds contact folders in pre-order. On an error it shows a
	''' message and abandons only this branch. The caller's loop then continues with the next
	''' sibling.
	''' </summary>
	Private Sub RecursiveSearch(ByRef objSubFolder As Outlook.MAPIFolder, ByRef colAdrFolders As Microsoft.VisualBasic.Collection)
		'UPGRADE_WARNING: Couldn't resolve default property of object objSubFolder. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Dim cnt As Integer
		On Error GoTo Error_Renamed
		
		'UPGRADE_WARNING: Couldn't resolve default property of object objSubFolder.DefaultItemType. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If objSubFolder.DefaultItemType = Outlook.OlItemType.olContactItem Then
			colAdrFolders.Add(objSubFolder)
		End If
		'UPGRADE_WARNING: Couldn't resolve default property of object objSubFolder.Folders.Count. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If objSubFolder.Folders.Count > 0 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object objSubFolder.Folders.Count. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			For cnt = 1 To objSubFolder.Folders.Count
				'UPGRADE_WARNING: Couldn't resolve default property of object objSubFolder.Folders. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				Call RecursiveSearch(objSubFolder.Folders.Item(cnt), colAdrFolders)
			Next 
		End If
		On Error GoTo 0
		Exit Sub
		
Error_Renamed: 
		MsgBox("An unexpected error was caused while retrieving contact folders : " & ErrorToString(Err.Number), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Folder Error")
		Err.Clear()
		On Error GoTo 0
		
	End Sub
	
    ' Purpose : Select and open selected contact folder
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        ' don't load a folder if the GAL option button is clicked
        If Not Option2.Checked Then

            'Make sure the selection event is allowed
            If Not NoLoad = -1 Then
                'UPGRADE_WARNING: Couldn't resolve default property of object List1.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Loadfolder(List1.Text)
            End If
        End If
    End Sub

	Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
		' Checking Contacts rebuilds List1 from the cached folders and reloads the default folder.
		If eventSender.Checked Then
			DoContacts()
		End If
	End Sub
	
	'Checks if the Global Address List is available
	'Reluctant to continue using this method
	Function IsGAL() As Object
		
		Dim LN As Redemption.AddressList
        Dim LNS As Redemption.AddressLists

		' This stays False when Redemption's AddressLists cannot be created.
		IsGAL = False
		
		On Error Resume Next
		LNS = CreateObject("redemption.addresslists")
		On Error GoTo 0
		
		'UPGRADE_WARNING: Couldn't resolve default property of object LNS. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If LNS Is Nothing Then
			Exit Function
		End If
        Dim cnt As Short
        For cnt = 0 To (LNS.Count - 1)
            LN = LNS.Item(cnt)
            If LCase(LN.Name) = "global address list" Then
                IsGAL = True
                Exit Function
            End If
        Next
		
    End Function
	
	
	''' <summary>
	''' This fills lvw from the GAL. DisplayType 0 entries are added only when they have a mobile
	''' number. DisplayType 1 entries are added as lists with "Global Address List" as their second
	''' column, which Command2_Click relies on. Other display types are left out.
	''' </summary>
	Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged

        Dim i As Integer
        Dim LNS As Redemption.AddressLists
        Dim LN As Redemption.AddressList
        Dim als As Redemption.AddressEntries
        Dim al As Redemption.AddressEntry
        Dim Newitm As ListViewItem
		
		If eventSender.Checked Then
			List1.Items.Clear()
			' This single row loads nothing when selected, because List1_SelectedIndexChanged does
			' nothing while Option2 is checked.
			List1.Items.Add("Global Address List")
			lvw.Items.Clear()
			
			LNS = CreateObject("redemption.addresslists")
			
			'UPGRADE_WARNING: Couldn't resolve default property of object LNS.Count. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            For i = 0 To LNS.Count - 1
                LN = LNS.Item(i)
                'UPGRADE_WARNING: Couldn't resolve default property of object LNS.Item(i).Name. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If LCase(LN.Name) = "global address list" Then
                    als = LN.AddressEntries
                    'UPGRADE_WARNING: Couldn't resolve default property of object als.GetFirst. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object als.GetNext. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    al = als.GetFirst
                    While Not (al Is Nothing)
                        ' DoEvents runs for every entry so a large GAL does not freeze the dialog.
                        System.Windows.Forms.Application.DoEvents()
                        'UPGRADE_WARNING: Couldn't resolve default property of object al.DisplayType. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If al.DisplayType = 0 Then ' mail user

                            'UPGRADE_WARNING: Couldn't resolve default property of object Newitm. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            If al.Fields(&H3A1C001E) <> "" Then
                                If Not IsDBNull(al.Fields(&H3A1C001E)) Then
                                    Newitm = lvw.Items.Add("")
                                    Newitm.Text = al.Name
                                    Newitm.ImageKey = "Envelope"
                                    'UPGRADE_WARNING: Couldn't resolve default property of object al.ID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                    Newitm.Tag = al.ID

                                    'UPGRADE_WARNING: Couldn't resolve default property of object al.Fields. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                    Newitm.SubItems.Add(al.Fields(&H3A1C001E))
                                End If
                            End If
                        ElseIf al.DisplayType = 1 Then ' distribution list
                            Newitm = lvw.Items.Add("")
                            Newitm.Text = al.Name
                            Newitm.ImageKey = "Distribution"
                            'UPGRADE_WARNING: Couldn't resolve default property of object al.ID. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            Newitm.Tag = al.ID
                            Newitm.SubItems.Add("Global Address List")

                        End If
                        'UPGRADE_WARNING: Couldn't resolve default property of object al. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        al = als.GetNext
                    End While
                    Exit For
                End If
            Next
		End If
		
	End Sub
End Class
