''' <summary>
''' A dovecot POP3 server of the tests' own on 127.0.0.1:11110 (started as root, as in CI), with
''' a Maildir per user; all users have the password "secret".
''' </summary>
Public Class Pop3Server
    Implements IDisposable

    ''' <summary>
    ''' Must match the port of the pop3 listener in Config.
    ''' </summary>
    Public Const Port As Integer = 11110
    Public Const Password As String = "secret"
    ''' <summary>
    ''' A new folder under the temp path for each instance, holding config, run state, log, users
    ''' file and mail.
    ''' </summary>
    Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath, "popinator-dovecot-" & Guid.NewGuid.ToString("N"))

    Private Const Config As String = "protocols = pop3
listen = 127.0.0.1
base_dir = @DIR@/run
state_dir = @DIR@/run
log_path = @DIR@/dovecot.log
ssl = no
disable_plaintext_auth = no
auth_mechanisms = plain
first_valid_uid = 8
mail_location = maildir:@DIR@/mail/%u/Maildir
default_internal_user = dovecot
default_login_user = dovenull
passdb {
  driver = passwd-file
  args = scheme=PLAIN @DIR@/users
}
userdb {
  driver = static
  args = uid=mail gid=mail home=@DIR@/mail/%u
}
service pop3-login {
  inet_listener pop3 {
    port = 11110
  }
}
pop3_uidl_format = %08Xu%08Xv
"

    Public Sub New()
        IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "mail"))
        IO.File.WriteAllText(IO.Path.Combine(Folder, "dovecot.conf"), Config.Replace("@DIR@", Folder))
        IO.File.WriteAllText(IO.Path.Combine(Folder, "users"), String.Empty)
        ' Opens the folder to the server's unprivileged users before the server starts.
        Run("chmod", "-R 755 " & Folder)
        Run("dovecot", "-c " & IO.Path.Combine(Folder, "dovecot.conf"))
        ' Stops the server on process exit as well. Dispose may then run twice, which it allows.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Dispose()
        ' Tries to connect every 200 ms until the listener answers; after 20 seconds the last
        ' socket error is thrown.
        Dim limit As Date = Now.AddSeconds(20)
        Do
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", Port)
                    Exit Do
                End Using
            Catch ex As Net.Sockets.SocketException
                If Now > limit Then Throw
                Threading.Thread.Sleep(200)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' A new user whose mailbox holds these mails (header and body text, lines ended by CRLF).
    ''' </summary>
    Public Sub AddMailbox(ByVal user As String, ParamArray mails() As String)
        Dim maildir As String = IO.Path.Combine(Folder, "mail", user, "Maildir")
        For Each part As String In {"cur", "new", "tmp"}
            IO.Directory.CreateDirectory(IO.Path.Combine(maildir, part))
        Next
        For i As Integer = 0 To mails.Length - 1
            ' Files go into cur with an empty flag list after ":2,", so none is marked as seen.
            ' The two Replace calls turn any mix of line ends into CRLF without doubling: "a" CRLF
            ' "b" LF becomes "a" LF "b" LF and then "a" CRLF "b" CRLF.
            IO.File.WriteAllText(IO.Path.Combine(maildir, "cur", String.Format("{0}.M{1}.test:2,", 1700000000 + i, i)), mails(i).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf))
        Next
        ' Owned by mail, the uid and gid that the userdb gives every user.
        Run("chown", "-R mail:mail " & IO.Path.Combine(Folder, "mail", user))
        Run("chmod", "-R 755 " & IO.Path.Combine(Folder, "mail", user))
        IO.File.AppendAllText(IO.Path.Combine(Folder, "users"), user & ":{PLAIN}" & Password & vbLf)
        ' Dovecot looks at the users' file at most once a second.
        Threading.Thread.Sleep(1100)
    End Sub

    Public Function MailCount(ByVal user As String) As Integer
        Dim maildir As String = IO.Path.Combine(Folder, "mail", user, "Maildir")
        ' Counts the files in cur and new, so a mail deleted through POP3 no longer counts.
        Return IO.Directory.GetFiles(IO.Path.Combine(maildir, "cur")).Length + IO.Directory.GetFiles(IO.Path.Combine(maildir, "new")).Length
    End Function

    Private Shared Sub Run(ByVal command As String, ByVal arguments As String)
        Using p As Process = Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False})
            p.WaitForExit()
            ' Any non-zero exit code fails the caller, with the command line in the message.
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(command & " " & arguments & " failed")
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim pidFile As String = IO.Path.Combine(Folder, "run", "master.pid")
        ' No pid file means the server never started or was already stopped. Deleting the file
        ' below makes a second Dispose return here.
        If Not IO.File.Exists(pidFile) Then Return
        ' TERM lets dovecot stop its login processes too, which hold the port.
        Run("kill", IO.File.ReadAllText(pidFile).Trim)
        IO.File.Delete(pidFile)
    End Sub

End Class

''' <summary>
''' xUnit makes one Pop3Server for all tests of the POP3 collection and disposes it after them.
''' </summary>
<CollectionDefinition("POP3")>
Public Class Pop3Collection
    Implements ICollectionFixture(Of Pop3Server)
End Class
