' Stand-in for Outlook's object model (Microsoft.Office.Interop.Outlook), the host program that
' SMSForOutlook drives over COM; there is no COM and no Outlook here. It reads the store, an XML
' file named by the environment variable SMS_OUTLOOK_STORE (sample: stubs/SampleStore.xml), and
' writes each mail that is sent as one text file into the folder Outbox beside the store.
' Only the members that SMSForOutlook calls are here.

Namespace Microsoft.Office.Interop.Outlook

  Public Enum OlItemType
    olMailItem = 0
    olContactItem = 2
    olDistributionListItem = 7
  End Enum

  Public Class Application
    Public ReadOnly Property Session As [NameSpace]

    Public Sub New()
      Session = New [NameSpace](Environment.GetEnvironmentVariable("SMS_OUTLOOK_STORE"))
    End Sub

    ''' <summary>
    ''' Type is ignored here and any string gives the session, whereas Outlook supports only "MAPI".
    ''' </summary>
    Public Function GetNamespace(ByVal Type As String) As [NameSpace]
      Return Session
    End Function

    Public ReadOnly Property Application As Application
      Get
        Return Me
      End Get
    End Property

    ''' <summary>
    ''' ItemType is ignored and every call gives a mail item, unlike Outlook, which creates an item
    ''' of the type asked for.
    ''' </summary>
    Public Function CreateItem(ByVal ItemType As OlItemType) As Object
      Return New MailItem(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(Session.StoreFile)), "Outbox"))
    End Function
  End Class

  Public Class [NameSpace]
    Friend ReadOnly StoreFile As String
    ''' <summary>The store's address lists, which Redemption's AddressLists reads.</summary>
    Friend ReadOnly AddressLists As New List(Of XmlElement)
    Private ReadOnly m_Items As New Dictionary(Of String, Object)
    Public ReadOnly Property CurrentUser As Recipient
    Public ReadOnly Property Folders As New Folders

    Friend Sub New(ByVal strStoreFile As String)
      StoreFile = strStoreFile
      Dim oDoc As New XmlDocument
      oDoc.Load(strStoreFile)
      CurrentUser = New Recipient(oDoc.DocumentElement.GetAttribute("user"))
      For Each oNode As XmlElement In oDoc.DocumentElement.SelectNodes("folder")
        Folders.Add(LoadFolder(oNode))
      Next
      For Each oNode As XmlElement In oDoc.DocumentElement.SelectNodes("addresslist")
        AddressLists.Add(oNode)
      Next
    End Sub

    Private Function LoadFolder(ByVal oNode As XmlElement) As MAPIFolder
      Dim oFolder As New MAPIFolder(oNode.GetAttribute("name"), CType([Enum].Parse(GetType(OlItemType), oNode.GetAttribute("type")), OlItemType))
      For Each oChild As XmlElement In oNode.ChildNodes
        Dim oItem As Object = Nothing
        Select Case oChild.Name
          Case "folder"
            oFolder.Folders.Add(LoadFolder(oChild))
          Case "contact"
            oItem = New ContactItem(oChild.GetAttribute("id"), oChild.GetAttribute("fileas"), oChild.GetAttribute("mobile"))
          Case "distlist"
            Dim oList As New DistListItem(oChild.GetAttribute("id"), oChild.GetAttribute("name"))
            For Each oMember As XmlElement In oChild.SelectNodes("member")
              oList.MemberIDs.Add(oMember.GetAttribute("id"))
            Next
            oItem = oList
        End Select
        If oItem IsNot Nothing Then
          oFolder.Items.Add(oItem)
          m_Items(oChild.GetAttribute("id")) = oItem
        End If
      Next
      Return oFolder
    End Function

    Public Function GetItemFromID(ByVal EntryIDItem As String) As Object
      If Not m_Items.ContainsKey(EntryIDItem) Then Throw New ArgumentException("The item " & EntryIDItem & " is not in the store.")
      Return m_Items(EntryIDItem)
    End Function
  End Class

  Public Class Recipient
    Public ReadOnly Property Name As String

    Friend Sub New(ByVal strName As String)
      Name = strName
    End Sub
  End Class

  ''' <summary>The walk shared by Folders and Redemption's AddressEntries: Count, GetFirst and GetNext, or For Each.</summary>
  Public Class ItemWalker(Of T As Class)
    Implements IEnumerable
    Friend ReadOnly List As New List(Of T)
    Private m_Next As Integer

    Friend Sub Add(ByVal oItem As T)
      List.Add(oItem)
    End Sub

    Public ReadOnly Property Count As Integer
      Get
        Return List.Count
      End Get
    End Property

    Public Function GetFirst() As T
      m_Next = 0
      Return GetNext()
    End Function

    Public Function GetNext() As T
      If m_Next >= List.Count Then Return Nothing
      m_Next += 1
      Return List(m_Next - 1)
    End Function

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
      Return List.GetEnumerator()
    End Function
  End Class

  ''' <summary>The folders of a store or folder, with Item from 1 to Count.</summary>
  Public Class Folders
    Inherits ItemWalker(Of MAPIFolder)

    ''' <summary>
    ''' Index must be a number in this stub; Outlook's Folders.Item also takes a folder's name,
    ''' which CInt can't convert here.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As MAPIFolder
      Get
        Return List(CInt(Index) - 1)
      End Get
    End Property
  End Class

  Public Class MAPIFolder
    Public ReadOnly Property Name As String
    Public ReadOnly Property DefaultItemType As OlItemType
    Public ReadOnly Property Folders As New Folders
    ''' <summary>
    ''' A plain zero-based list, whereas Outlook's Items collection counts from 1.
    ''' </summary>
    Public ReadOnly Property Items As New List(Of Object)

    Friend Sub New(ByVal strName As String, ByVal eType As OlItemType)
      Name = strName
      DefaultItemType = eType
    End Sub
  End Class

  Public Class ContactItem
    Public ReadOnly Property EntryID As String
    Public ReadOnly Property FileAs As String
    Public ReadOnly Property MobileTelephoneNumber As String

    Friend Sub New(ByVal strEntryID As String, ByVal strFileAs As String, ByVal strMobile As String)
      EntryID = strEntryID
      FileAs = strFileAs
      MobileTelephoneNumber = strMobile
    End Sub
  End Class

  Public Class DistListItem
    Public ReadOnly Property EntryID As String
    Public ReadOnly Property DLName As String
    ''' <summary>The members' contact entry IDs; Redemption's SafeDistList reads them.</summary>
    Friend ReadOnly MemberIDs As New List(Of String)

    Friend Sub New(ByVal strEntryID As String, ByVal strDLName As String)
      EntryID = strEntryID
      DLName = strDLName
    End Sub
  End Class

  Public Class MailItem
    Private ReadOnly m_Outbox As String
    Public Property [To] As String
    Public Property Subject As String
    Public Property Body As String
    Public ReadOnly Property Recipients As New Recipients

    Friend Sub New(ByVal strOutbox As String)
      m_Outbox = strOutbox
    End Sub

    ''' <summary>
    ''' Does nothing in this stub, unlike Outlook, which saves the mail into its folder.
    ''' </summary>
    Public Sub Save()
    End Sub

    ''' <summary>Writes the mail as one readable file into the Outbox, numbered in the order sent.</summary>
    Public Sub Send()
      Directory.CreateDirectory(m_Outbox)
      Dim strFile As String = Path.Combine(m_Outbox, (Directory.GetFiles(m_Outbox).Length + 1).ToString("00000") & ".txt")
      File.WriteAllText(strFile, "To: " & [To] & vbCrLf & "Recipients: " & String.Join("; ", Recipients.Names) & vbCrLf & "Subject: " & Subject & vbCrLf & vbCrLf & Body & vbCrLf)
    End Sub
  End Class

  Public Class Recipients
    Friend ReadOnly Names As New List(Of String)

    Public Function Add(ByVal Name As String) As Recipient
      Names.Add(Name)
      Return New Recipient(Name)
    End Function
  End Class

End Namespace
