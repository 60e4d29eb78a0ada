''' <summary>
''' The settings, the Outlook session and the helpers that the forms share, and Sub Main, the
''' program's start. Settings live under HKEY_CURRENT_USER\Software\SMSForOutlook.
''' </summary>
Friend Module OLGlobals

  Public Account As String
  Public Password As String
  Public MailAddress As String
  Public DefaultContacts As String
  Public NamePrefix As String
  Public ReplaceName As String
  Public MasterDom As String
  Public GlobName As String
  ''' <summary>Set by OLEval's Continue; OLMain's Send resets it after each check.</summary>
  Public AllowEvaluation As Short
  Public AppPath As String

  Public oXL As Microsoft.Office.Interop.Outlook.Application
  Public olNS As Microsoft.Office.Interop.Outlook.NameSpace
  Public myFrmRef As OLMain
  ''' <summary>The contact folders and distribution lists that OLContacts found, kept between calls.</summary>
  Public colAdressFolders As Collection
  Public colDistList As Collection

  Private ReadOnly CipherKey() As Byte = System.Text.Encoding.ASCII.GetBytes("SMSForOutlook-16")

  Public Sub Main()
    AppPath = My.Application.Info.DirectoryPath
    oXL = New Microsoft.Office.Interop.Outlook.Application
    olNS = oXL.GetNamespace("MAPI")
    myFrmRef = New OLMain
    System.Windows.Forms.Application.Run(myFrmRef)
  End Sub

  Public Function CreateNewKey(ByVal sNewKeyName As String) As Integer
    Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\" & sNewKeyName).Close()
    Return 0
  End Function

  Public Function SetValue(ByVal sKeyName As String, ByVal sValueName As String, ByVal sValueSetting As String) As Integer
    Using oKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\" & sKeyName)
      oKey.SetValue(sValueName, sValueSetting)
    End Using
    Return 0
  End Function

  ''' <summary>Gives "" for a value or key that is not there.</summary>
  Public Function GetValue(ByVal sKeyName As String, ByVal sValueName As String) As String
    Using oKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & sKeyName)
      If oKey Is Nothing Then Return ""
      Return CStr(oKey.GetValue(sValueName, ""))
    End Using
  End Function

  ''' <summary>AES over the UTF-8 text, as one line of Base64.</summary>
  Public Function MyEncrypt(ByVal strText As String) As String
    Dim bytText() As Byte = System.Text.Encoding.UTF8.GetBytes(strText)
    Using oAes As New System.Security.Cryptography.RijndaelManaged
      Return Convert.ToBase64String(oAes.CreateEncryptor(CipherKey, CipherKey).TransformFinalBlock(bytText, 0, bytText.Length))
    End Using
  End Function

  Public Function MyDecrypt(ByVal strText As String) As String
    Dim bytText() As Byte = Convert.FromBase64String(strText)
    Using oAes As New System.Security.Cryptography.RijndaelManaged
      Return System.Text.Encoding.UTF8.GetString(oAes.CreateDecryptor(CipherKey, CipherKey).TransformFinalBlock(bytText, 0, bytText.Length))
    End Using
  End Function

End Module
