Imports Microsoft.Win32

''' <summary>
''' Writes the number of unread mails of an address where Windows shows it (the current user's
''' UnreadMail key).
''' </summary>
Public Class UnreadMailCount

    Public Shared Sub SetCount(ByVal eMailAddress As String, ByVal UnreadCount As Integer, ByVal MailClientPath As String)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\UnreadMail\" & eMailAddress)
            key.SetValue("MessageCount", UnreadCount, RegistryValueKind.DWord)
            key.SetValue("TimeStamp", BitConverter.GetBytes(Now.ToFileTime), RegistryValueKind.Binary)
            If MailClientPath IsNot Nothing Then key.SetValue("Application", MailClientPath)
        End Using
    End Sub

End Class
