' Replacement for Redemption, the outside COM library through which SMSForOutlook sends mail and
' reads distribution lists and address lists; it can't be had here. It works on the store of the
' Outlook stand-in (Outlook.vb). Only the members that SMSForOutlook calls are here; each class
' carries the ProgId that CreateObject asks for.

Namespace Redemption

  ''' <summary>Wraps an Outlook mail item; every member goes through to it.</summary>
  <ProgId("Redemption.SafeMailItem")>
  Public Class SafeMailItem
    Public Property Item As Object

    Private ReadOnly Property Mail As MailItem
      Get
        Return CType(Item, MailItem)
      End Get
    End Property

    Public Property [To] As String
      Get
        Return Mail.To
      End Get
      Set(ByVal value As String)
        Mail.To = value
      End Set
    End Property

    Public Property Subject As String
      Get
        Return Mail.Subject
      End Get
      Set(ByVal value As String)
        Mail.Subject = value
      End Set
    End Property

    Public Property Body As String
      Get
        Return Mail.Body
      End Get
      Set(ByVal value As String)
        Mail.Body = value
      End Set
    End Property

    Public ReadOnly Property Recipients As Recipients
      Get
        Return Mail.Recipients
      End Get
    End Property

    Public Sub Save()
      Mail.Save()
    End Sub

    Public Sub Send()
      Mail.Send()
    End Sub
  End Class

  <ProgId("Redemption.MAPIUtils")>
  Public Class MAPIUtils
    ''' <summary>The upper-case hex of a byte array.</summary>
    Public Function HrArrayToString(ByVal Value As Object) As String
      Return BitConverter.ToString(CType(Value, Byte())).Replace("-", "")
    End Function

    ''' <summary>The Outlook stand-in delivers at Send, so nothing is left to deliver.</summary>
    Public Sub DeliverNow()
    End Sub

    Public Sub Cleanup()
    End Sub
  End Class

  ''' <summary>The address lists of the store, with Item from 0 to Count - 1.</summary>
  <ProgId("Redemption.AddressLists")>
  Public Class AddressLists
    Private ReadOnly m_Lists As New List(Of AddressList)

    Public Sub New()
      For Each oNode As XmlElement In New Application().Session.AddressLists
        m_Lists.Add(New AddressList(oNode))
      Next
    End Sub

    Public ReadOnly Property Count As Integer
      Get
        Return m_Lists.Count
      End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Object) As AddressList
      Get
        Return m_Lists(CInt(Index))
      End Get
    End Property
  End Class

  Public Class AddressList
    Public ReadOnly Property Name As String
    Public ReadOnly Property AddressEntries As New AddressEntries

    Friend Sub New(ByVal oNode As XmlElement)
      Name = oNode.GetAttribute("name")
      Dim oByID As New Dictionary(Of String, AddressEntry)
      For Each oEntry As XmlElement In oNode.SelectNodes("entry")
        oByID(oEntry.GetAttribute("id")) = New AddressEntry(oEntry)
        AddressEntries.Add(oByID(oEntry.GetAttribute("id")))
      Next
      For Each oEntry As XmlElement In oNode.SelectNodes("entry")
        For Each oMember As XmlElement In oEntry.SelectNodes("member")
          oByID(oEntry.GetAttribute("id")).Members.Add(oByID(oMember.GetAttribute("id")))
        Next
      Next
    End Sub
  End Class

  ''' <summary>Entries with Item from 0 to Count - 1.</summary>
  Public Class AddressEntries
    Inherits ItemWalker(Of AddressEntry)

    Default Public ReadOnly Property Item(ByVal Index As Object) As AddressEntry
      Get
        Return List(CInt(Index))
      End Get
    End Property
  End Class

  Public Class AddressEntry
    Public ReadOnly Property Name As String
    Public ReadOnly Property ID As String
    ''' <summary>0 for a user, 1 for a distribution list.</summary>
    Public ReadOnly Property DisplayType As Integer
    Public ReadOnly Property Members As New AddressEntries
    Private ReadOnly m_Mobile As String

    Friend Sub New(ByVal oNode As XmlElement)
      Name = oNode.GetAttribute("name")
      ID = oNode.GetAttribute("id")
      DisplayType = CInt(oNode.GetAttribute("type"))
      m_Mobile = oNode.GetAttribute("mobile")
    End Sub

    ''' <summary>PR_MOBILE_TELEPHONE_NUMBER (&amp;H3A1C001E) is the only property the store holds.</summary>
    Public ReadOnly Property Fields(ByVal PropTag As Integer) As Object
      Get
        If PropTag = &H3A1C001E Then Return m_Mobile
        Return Nothing
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Reads an Outlook distribution list's members property. Named properties get tags from &amp;H8000
  ''' upwards in the order first asked for; the members property is the one named by Outlook's
  ''' address GUID {00062004-0000-0000-C000-000000000046} and the ID &amp;H8055.
  ''' </summary>
  <ProgId("Redemption.SafeDistList")>
  Public Class SafeDistList
    Private Const MembersName As String = "{00062004-0000-0000-C000-000000000046}/32853"
    Private Shared ReadOnly NamedProps As New List(Of String)
    Public Property Item As Object

    Public Function GetIDsFromNames(ByVal GUID As String, ByVal ID As Integer) As Integer
      Dim strName As String = GUID.ToUpper() & "/" & (ID And &HFFFF)
      If Not NamedProps.Contains(strName) Then NamedProps.Add(strName)
      Return (&H8000 + NamedProps.IndexOf(strName)) << 16
    End Function

    ''' <summary>
    ''' The members property as PT_MV_BINARY (&amp;H1102): one entry a member, the wrapped entry ID
    ''' 00000000, C091ADD3519DCF11A4A900AA0047FAA4, C3, then the contact's EntryID bytes.
    ''' </summary>
    Public ReadOnly Property Fields(ByVal PropTag As Integer) As Object
      Get
        Dim intIndex As Integer = ((PropTag >> 16) And &HFFFF) - &H8000
        If (PropTag And &HFFFF) <> &H1102 OrElse intIndex < 0 OrElse intIndex >= NamedProps.Count OrElse NamedProps(intIndex) <> MembersName Then Return Nothing
        Dim oEntries As New List(Of Object)
        For Each strID As String In CType(Item, DistListItem).MemberIDs
          Dim bytEntry As New List(Of Byte)({0, 0, 0, 0, &HC0, &H91, &HAD, &HD3, &H51, &H9D, &HCF, &H11, &HA4, &HA9, &H0, &HAA, &H0, &H47, &HFA, &HA4, &HC3})
          For intChar As Integer = 0 To strID.Length - 2 Step 2
            bytEntry.Add(Convert.ToByte(strID.Substring(intChar, 2), 16))
          Next
          oEntries.Add(bytEntry.ToArray())
        Next
        Return oEntries.ToArray()
      End Get
    End Property
  End Class

End Namespace
