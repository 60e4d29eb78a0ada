<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program through its own Sub Main on a store and a registry key of the test's own, and
''' runs the test's steps one by one on the program's UI thread. A step that opens a modal
''' box leaves it open for the next step; message boxes that a step closes are kept by title in
''' Boxes. Whatever is still open after the last step is closed.
''' </summary>
Friend Class Driver
  Public Const Store As String = "<outlook user=""Ann Lee"">" &
    "<folder name=""Mailbox"" type=""olMailItem""><folder name=""Contacts"" type=""olContactItem"">" &
    "<contact id=""01"" fileas=""Brown, Bob"" mobile=""0771"" /><contact id=""02"" fileas=""Dean, Dan"" mobile="""" />" &
    "<contact id=""03"" fileas=""Adams, Amy"" mobile=""0773"" />" &
    "<distlist id=""10"" name=""Team""><member id=""01"" /><member id=""02"" /><member id=""03"" /></distlist></folder>" &
    "<folder name=""Projects"" type=""olMailItem""><folder name=""Suppliers"" type=""olContactItem"">" &
    "<contact id=""21"" fileas=""Fox, Fred"" mobile=""0781"" /></folder></folder></folder>" &
    "<folder name=""Archive"" type=""olMailItem""><folder name=""Old Contacts"" type=""olContactItem"" /></folder>" &
    "<addresslist name=""Global Address List""><entry id=""A1"" name=""Ivy Jones"" type=""0"" mobile=""0791"" />" &
    "<entry id=""A2"" name=""Kim Lane"" type=""0"" mobile="""" /><entry id=""A3"" name=""Jack King"" type=""0"" mobile=""0793"" />" &
    "<entry id=""A9"" name=""Sales"" type=""1""><member id=""A1"" /><member id=""A2"" /></entry></addresslist></outlook>"

  Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
  Public ReadOnly Boxes As New List(Of String)

  ''' <summary>Settings are name/value pairs written before the start; none means a first run.</summary>
  Public Sub New(ByVal ParamArray Settings() As String)
    Directory.CreateDirectory(Folder)
    File.WriteAllText(Path.Combine(Folder, "store.xml"), Store)
    Environment.SetEnvironmentVariable("SMS_OUTLOOK_STORE", Path.Combine(Folder, "store.xml"))
    Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\SMSForOutlook", False)
    For intSetting As Integer = 0 To Settings.Length - 2 Step 2
      SetValue("SMSForOutlook", Settings(intSetting), Settings(intSetting + 1))
    Next
    colAdressFolders = Nothing
    colDistList = Nothing
    AllowEvaluation = 0
  End Sub

  ''' <summary>The settings of a saved account, and so no evaluation mode.</summary>
  Public Shared ReadOnly Saved() As String = {"Account", "acme", "Password", MyEncrypt("secret"), "DefaultContacts", "Contacts", "MailAddress", "gateway@sms.example", "ShowAccount", "1"}

  Public Sub Run(ByVal ParamArray Steps() As Action)
    Dim oQueue As New Queue(Of Action)(Steps)
    Dim oError As Exception = Nothing
    Dim CloseTop As Action = Sub()
                               If Application.OpenForms.Count = 0 Then Return
                               Application.OpenForms(Application.OpenForms.Count - 1).Close()
                               oQueue.Enqueue(CloseTop)
                             End Sub
    oQueue.Enqueue(CloseTop)
    ' A step runs when the program waits for input, in its main loop or in the loop of a modal box
    ' that the step before opened, and no sooner than 150 ms after the step before, so that a box
    ' that it closed has ended its loop; the timer only wakes the loops up.
    Dim datLast As Date = Date.MinValue
    Dim RunStep As EventHandler = Sub()
                                    If oQueue.Count = 0 OrElse (Date.Now - datLast).TotalMilliseconds < 150 Then Return
                                    Dim oStep As Action = oQueue.Dequeue()
                                    datLast = Date.Now
                                    Try
                                      oStep()
                                    Catch ex As Exception
                                      If oError Is Nothing Then oError = ex
                                      oQueue.Clear()
                                      oQueue.Enqueue(CloseTop)
                                    End Try
                                    datLast = Date.Now
                                  End Sub
    Using oTimer As New Timer With {.Interval = 50, .Enabled = True}
      AddHandler Application.Idle, RunStep
      OLGlobals.Main()
      RemoveHandler Application.Idle, RunStep
    End Using
    If oError IsNot Nothing Then Throw New Exception("A step failed", oError)
  End Sub

  ''' <summary>The open form of type T, the top one where there are several.</summary>
  Public Shared Function Open(Of T As Form)() As T
    Return Application.OpenForms.OfType(Of T)().Last()
  End Function

  ''' <summary>A step that closes the open message box and keeps its title.</summary>
  Public Function Answer() As Action
    Return Sub()
             Dim oBox As Form = Application.OpenForms(Application.OpenForms.Count - 1)
             Assert.Equal("MessageBoxForm", oBox.GetType().Name)
             Boxes.Add(oBox.Text)
             oBox.Close()
           End Sub
  End Function

  ''' <summary>The mails in the stand-in's Outbox, oldest first.</summary>
  Public Function Outbox() As String()
    If Not Directory.Exists(Path.Combine(Folder, "Outbox")) Then Return New String() {}
    Return Directory.GetFiles(Path.Combine(Folder, "Outbox")).OrderBy(Function(f) f).Select(Function(f) File.ReadAllText(f)).ToArray()
  End Function

  ''' <summary>Adds a typed number to the main window's recipients, as the user does.</summary>
  Public Shared Function Recipients(ByVal ParamArray Numbers() As String) As Action
    Return Sub()
             For Each strNumber As String In Numbers
               myFrmRef.Text2.Text = strNumber
               myFrmRef.Command1.PerformClick()
             Next
           End Sub
  End Function

  ''' <summary>Raises an event of a control as the user's click does, e.g. OnColumnClick or OnDoubleClick.</summary>
  Public Shared Sub Raise(ByVal oControl As Control, ByVal strMethod As String, ByVal oArgs As EventArgs)
    oControl.GetType().GetMethod(strMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oControl, {oArgs})
  End Sub

  ''' <summary>Selects the rows of a list whose first column is one of the names, and only those.</summary>
  Public Shared Sub Pick(ByVal oList As ListView, ByVal ParamArray Names() As String)
    For Each oItem As ListViewItem In oList.Items
      oItem.Selected = Names.Contains(oItem.Text)
    Next
  End Sub

  Public Shared Function Rows(ByVal oList As ListView) As String()
    Return oList.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & "|" & i.SubItems(1).Text).ToArray()
  End Function
End Class
