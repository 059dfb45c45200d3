''' <summary>
''' Puts the program's shared state back to a first start: no data files, default settings.
''' </summary>
Friend Module Program

    Public ReadOnly DataFiles() As String = {"AppSettings.xml", "Servers.xml", "BadWords.xml", "Headers.xml", "WhiteList.xml"}

    Public Sub ResetProgram()
        For Each name As String In DataFiles
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, name))
        Next
        POPinator.Main.AppSetting = New POPinator.Settings With {.SpamScore2Del = 1, .CheckInterval = 15}
        POPinator.Main.SpamPhrasen = Nothing
        POPinator.Main.BadWordList = Nothing
        POPinator.Main.WhiteList = Nothing
        If POPinator.Main.ni Is Nothing Then POPinator.Main.ni = New NotifyIcon
    End Sub

    ''' <summary>
    ''' An account on the tests' POP3 server, enabled and tested, as the options window stores it.
    ''' </summary>
    Public Function Account(ByVal user As String, Optional ByVal password As String = Pop3Server.Password, Optional ByVal port As Integer = Pop3Server.Port) As POPinator.clsPOP3ServerSetting
        Dim crypt As New POPinator.Security
        Return New POPinator.clsPOP3ServerSetting With {
            .ServerName = user, .Host = "127.0.0.1", .Port = port, .ConnectTry = 1, .networkDelay = 5000,
            .UserID = crypt.EncryptText(user), .Password = crypt.EncryptText(password), .Enabled = True, .Tested = True}
    End Function

    ''' <summary>
    ''' Saves the accounts to Servers.xml and loads the program's options as at its start.
    ''' </summary>
    Public Sub LoadAccounts(ParamArray accounts() As POPinator.clsPOP3ServerSetting)
        Dim list As New POPinator.colPOP3ServerSettingList(accounts)
        list.SaveXML()
        POPinator.Optionen.ReloadOption()
        For Each server As POPinator.clsPOP3Server In POPinator.Main.Servers
            AddHandler server.ThreadMessage, AddressOf POPinator.Main.ThreadMessage
        Next
    End Sub

    Public Function CheckAndWait(ByVal server As POPinator.clsPOP3Server) As Boolean
        POPinator.Main.Servers.CheckKonto(server)
        Return WaitFor(Function() Not POPinator.Main.myThreadMsg(server.ServerSettings.KontoID).isRunning)
    End Function

End Module
