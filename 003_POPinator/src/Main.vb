Partial Module Main
    ''' <summary>
    ''' Tray icon shown for the whole run; declared WithEvents so that its DoubleClick event reaches
    ''' TrayIcon_DoubleClick.
    ''' </summary>
    Public WithEvents ni As NotifyIcon
    Public ShareWare As New MainLibrary.cLicens("POPinator01")
    Public ServerSettings As colPOP3ServerSettingList
    Public Servers As colPOP3ServerList
    Public AppSetting As New Settings
    Public SpamPhrasen As colRegExList
    Public BadWordList As colBadWordList
    Public WhiteList As colWhiteList
    Public WithEvents myFrmNotifier As TaskBarNotifier
    Public WithEvents myFrmOption As frmOptions
    ''' <summary>
    ''' Per-thread progress entries indexed by KontoID; ThreadMessage writes into them, and their
    ''' ThreadsEnd event drives the after-check work.
    ''' </summary>
    Public WithEvents myThreadMsg As New colThreadMsg
    Public myFrmMail As frmMails
    Friend WithEvents TimerCheck As clsCheckTimer


    Sub Main()
        Dim TimeHasRun As Boolean = False
        ' The third argument receives whether this process created the named mutex, so TimeHasRun
        ' is True only for the first instance; any later instance shows the message and leaves
        ' before any setup.
        Dim MyMutex As New System.Threading.Mutex(True, "68E9625F-9D9E-43F1-9E87-E25434D6ADF3", TimeHasRun)
        If Not TimeHasRun Then
            'http://support.microsoft.com/kb/310256
            'App. is already running
            MsgBox("Aber das Programm läuft doch schon!")
            Exit Sub
        End If

        MainLibrary.UnhandledExceptionManager.AddHandler(False)

        Application.EnableVisualStyles()
        Application.DoEvents()
        ' Called before the timer, the server handlers and the tray icon are created, so it
        ' precedes every handler below that goes through InvokeOnUIThread.
        InitUIThread()

        ' Leaving here happens before options are loaded or the tray icon exists, so there is
        ' nothing to hide or save on this path.
        If ShareWare.CheckMustExit(True) = True Then Exit Sub

        ' Must run before CreateThreadHandler and the Servers.Count check, which both read
        ' Servers.
        Optionen.ReloadOption()

        ' Created before CreateTrayIcon because that method reads TimerCheck.ToString() for the
        ' first tooltip.
        TimerCheck = New clsCheckTimer
        CreateThreadHandler()
        CreateTrayIcon()

        If Servers.Count = 0 Then
            Dim ret As DialogResult = MessageBox.Show( _
            "Sie haben noch keine Postfächer angelegt, welche abgefragt werden sollen. Das Programm hat die Möglichkeit in Ihrem E-Mail Programm(en) nach entsprechenden Informationen zu suchen." & vbCrLf & vbCrLf & "Möchten Sie das versucht wird E-Mail Postfächer zu importieren?", _
            "kurze Frage", _
            MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button1, _
            MessageBoxOptions.DefaultDesktopOnly)
            If ret = DialogResult.Yes Then
                OpenOption()
                ' OpenOption has just created myFrmOption, because no options form is open at
                ' startup, so the import runs on that new form and its result text is shown.
                Dim sMsg As String = myFrmOption.ImportKonten(True)
                MessageBox.Show(sMsg)
            End If
        End If


        ' With the start-hidden switch, Application.Run gets no form and runs until
        ' Application.Exit, leaving only the tray icon; otherwise closing the mail list form ends
        ' the message loop.
        If Tools.ContainsCommand(MainLibrary.AppSettings.GetString("StartHidden", "/hiden")) Then
            Application.Run()
        Else
            If myFrmMail Is Nothing Then
                myFrmMail = New frmMails
            End If
            Application.Run(myFrmMail)
        End If

        ' Hidden once the message loop has returned so the icon does not linger in the tray after
        ' the process ends.
        ni.Visible = False

        Optionen.SaveOption()

        'The code that needs to be synchronized goes here.
        MyMutex.ReleaseMutex()
    End Sub

    ''' <summary>
    ''' Only servers already in Servers at this call are wired to ThreadMessage; each starts with
    ''' the status text "Initialisiert".
    ''' </summary>
    Private Sub CreateThreadHandler()
        Dim Server As clsPOP3Server
        For Each Server In Servers
            AddHandler Server.ThreadMessage, AddressOf ThreadMessage
            Server.LetzteMeldung = "Initialisiert"
        Next
    End Sub

    Private Sub CreateTrayIcon()

        ni = New NotifyIcon

        ' Loaded as an embedded resource located through the Main type, so the resource has to be
        ' compiled into this assembly.
        ni.Icon = New System.Drawing.Icon(GetType(Main), "mail.ico")

        ' Display the icon in the system tray
        ni.Visible = True

        ' Attach a context menu.
        Dim m As New ContextMenu
        ' Marked as the default item, which is the one TrayIcon_DoubleClick clicks, so a
        ' double-click opens the mail list.
        m.MenuItems.Add("Anzeigen der E-Mail Liste", AddressOf MenuViewEMailsForm).DefaultItem = True
        m.MenuItems.Add("-")
        m.MenuItems.Add("Einstellungen ändern", AddressOf MenuViewOptionsForm)
        m.MenuItems.Add("Info über das Programm", AddressOf MenuViewAbout)
        m.MenuItems.Add("-")
        m.MenuItems.Add("Programm beenden", AddressOf MenuEndApplication)

        ni.ContextMenu = m

        ' Starting tooltip only; TimerCheck_TimerCheckMessage replaces it whenever the timer
        ' reports.
        ni.Text = TimerCheck.ToString()
    End Sub

    Public Sub MenuViewAbout(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As frmAbout

        Dim about As MainLibrary.clsAbout
        ' A shareware build shows the remaining days, for example MaxDays 30 and UsedDays 12 give
        ' 18; a licensed build shows the owner and the licence count.
        If ShareWare.IsShareware Then
            about = New MainLibrary.clsAbout("Shareware", ShareWare.MaxDays - ShareWare.UsedDays)
        Else
            about = New MainLibrary.clsAbout(ShareWare.LicenseOwner, ShareWare.CountLic)
        End If

        f = New frmAbout
        f.RichTextBox1.Rtf = about.RTF
        f.ShowDialog()
        ' ShowDialog blocks until the about box closes, so the form is disposed only after that.
        f.Dispose()
    End Sub

    Public Sub MenuViewEMailsForm(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A visible list only gets focus; otherwise the form is created lazily, shown, and
        ' restored in case it was minimized.
        If Not myFrmMail Is Nothing AndAlso myFrmMail.Visible Then
            myFrmMail.Focus()
        Else
            If myFrmMail Is Nothing Then
                myFrmMail = New frmMails
            End If
            myFrmMail.Show()
            myFrmMail.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub MenuViewOptionsForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenOption()
    End Sub

    Public Sub OpenOption()
        'Clear some old information
        SpamPhrasen = Nothing
        BadWordList = Nothing
        WhiteList = Nothing

        If Not myFrmOption Is Nothing AndAlso myFrmOption.Visible Then
            myFrmOption.Focus()
        Else
            ' A hidden options form is never reused: each open builds a fresh form bound to the
            ' current ServerSettings and AppSetting.
            myFrmOption = New frmOptions
            With myFrmOption
                .Option_ServerList = ServerSettings
                .Option_AppSettings = AppSetting
                .TopMost = True
                myFrmOption.Show()
            End With
        End If
    End Sub

    Private Sub MenuStartCheck(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Servers.CheckKonto()
    End Sub

    Private Sub MenuStartTest(ByVal sender As System.Object, ByVal e As System.EventArgs)
        showEMailPopUpBox(True)
    End Sub

    Private Sub MenuEndApplication(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The flag is set before Application.Exit so it is already True while that call closes the
        ' mail form.
        If myFrmMail IsNot Nothing Then myFrmMail.osExit = True
        Application.Exit()
    End Sub

    Private Sub myThreadMsg_ThreadsEnd() Handles myThreadMsg.ThreadsEnd
        ' Once all check threads finish, a visible list is refreshed and its progress reset;
        ' otherwise the popup summary is shown.
        If InvokeOnUIThread(AddressOf myThreadMsg_ThreadsEnd) Then Exit Sub
        If Not myFrmMail Is Nothing AndAlso myFrmMail.Visible Then
            myFrmMail.Focus()
            myFrmMail.Data_show()
            myFrmMail.progress1.progress = 0
        Else
            showEMailPopUpBox()
        End If
        If AppSetting.WriteUnreadMail Then
            'verfügbare mails eintragen und checken
            Servers.WriteUnreadMailCount()
        End If

        ' The next check is scheduled only after this round's results have been handled.
        TimerCheck.ReStart()

        ' The new icon is assigned before the old one is disposed, so the tray never holds a
        ' disposed icon.
        Dim oldIcon As Icon = ni.Icon
        ni.Icon = New System.Drawing.Icon(GetType(Main), "mail.ico")
        If oldIcon IsNot Nothing Then oldIcon.Dispose()
    End Sub

    Public Sub ThreadMessage(ByVal ThreadName As String, ByVal Msg As String, ByVal ServerMeldung As String)
        ' A missing thread name drops the message before any marshalling or locking.
        If ThreadName Is Nothing Then Exit Sub
        ' When InvokeOnUIThread reports that it has passed the call on, this invocation stops; the
        ' lambda repeats it with the same three arguments.
        If InvokeOnUIThread(Sub() ThreadMessage(ThreadName, Msg, ServerMeldung)) Then Exit Sub

        SyncLock GetType(clsThreadMsg)
            ' "_TOTAL" and "_CUR" carry numbers in ServerMeldung, and Convert.ToInt32 throws on
            ' non-numeric text; any other Msg is shown as plain status text.
            Select Case Msg
                Case "_TOTAL"
                    myThreadMsg(ThreadName).AnzMail = Convert.ToInt32(ServerMeldung)
                Case "_CUR"
                    myThreadMsg(ThreadName).CurMail = Convert.ToInt32(ServerMeldung)
                    ' For example, with AnzMail 10 and CurMail 3 the status reads "lese 3 von 10".
                    myThreadMsg(ThreadName).Message = String.Format("lese {0} von {1}", myThreadMsg(ThreadName).CurMail, myThreadMsg(ThreadName).AnzMail)
                Case Else
                    myThreadMsg(ThreadName).Message = Msg
            End Select

            If Not myFrmMail Is Nothing AndAlso myFrmMail.Visible Then
                myFrmMail.showThreadMsg(ThreadName)
            End If

            Dim MyPop3Server As clsPOP3Server
            ' Only the first server whose KontoID equals the thread name is updated; a
            ' whitespace-only server reply is replaced by Msg as its last status.
            For Each MyPop3Server In Servers
                If MyPop3Server.ServerSettings.KontoID = ThreadName Then
                    If ServerMeldung.Trim.Equals(String.Empty) Then ServerMeldung = Msg
                    MyPop3Server.LetzteMeldung = ServerMeldung
                    Exit For
                End If
            Next

        End SyncLock
    End Sub

    Private Sub TrayIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ni.DoubleClick
        For Each Item As MenuItem In ni.ContextMenu.MenuItems
            If Item.DefaultItem Then
                Item.PerformClick()
                Exit For
            End If
        Next
    End Sub

    Private Sub showEMailPopUpBox(Optional ByVal showLastMessage As Boolean = False)
        ' With the popup disabled nothing is built; otherwise a new notifier is made on every
        ' call.
        If Not AppSetting.DisplayBox Then Exit Sub

        myFrmNotifier = New TaskBarNotifier

        With myFrmNotifier
            ' Konfiguriere das Objekt
            .SetBackgroundBitmap(Tools.GetEmbeddedBitmap4Me("skin4.png"), Color.FromArgb(189, 243, 255))

            .SetCloseBitmap(Tools.GetEmbeddedBitmap4Me("close2.png"), Color.FromArgb(255, 0, 255), New Point(300, 41))

            ' Heights work out to 16 and 57 pixels inside the background skin.
            .TitleRectangle = New Rectangle(125, 52, 175, 20 - 4)
            .TextRectangle = New Rectangle(115, 68, 199, 80 - 23)

            .CloseButtonClickEnabled = True
            .TitleClickEnabled = False
            .TextClickEnabled = True

            .DrawTextFocusRect = False
            .KeepVisibleOnMouseOver = AppSetting.KeepVisibleOnMouseOver
            .ReShowOnMouseOver = AppSetting.ReShowOnMouseOver
        End With

        'Buil the message 
        Dim iAllNewMailCount As Integer
        Dim sMsg As String = String.Empty
        Dim AktServer As clsPOP3Server
        Dim NewMailCount As Integer
        For Each AktServer In Servers
            With AktServer
                ' Servers without a message list, with an empty list, or disabled add nothing to
                ' the summary.
                If .Messages Is Nothing Then Continue For
                If .Messages.Count > 0 AndAlso .ServerSettings.Enabled Then
                    NewMailCount = .Messages.CountNewMsg
                    If NewMailCount > 0 Then
                        iAllNewMailCount += NewMailCount
                        ' {1} is used twice, so a server with 3 new of 10 messages gives "Name - 3
                        ' neue eMail (3/10)".
                        sMsg &= String.Format("{0} - {1} neue eMail ({1}/{2})", .ServerSettings.ServerName, NewMailCount, .Messages.Count) & vbCrLf
                    End If
                End If
            End With
        Next

        ' showLastMessage forces the popup even with no new mail, with the title "Sie haben 0 neue
        ' eMail" and an empty body; the sound plays only when the popup is shown.
        If iAllNewMailCount > 0 Or showLastMessage Then
            Dim title As String = String.Format("Sie haben {0} neue eMail", iAllNewMailCount)

            With myFrmNotifier
                .Refresh()

                .Show(title, sMsg, AppSetting.BoxDauerEinblenden, AppSetting.BoxDauerAnzeige, AppSetting.BoxDauerAusblenden)
            End With

            If AppSetting.BoxWithSound Then myWav.WinWav.PlayWavResource("hallopost8.wav")
        End If
    End Sub

    Private Sub myFrmNotifier_TextClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles myFrmNotifier.TextClick
        MenuViewEMailsForm(sender, e)
    End Sub

    Public Sub StartSpamTest(Optional ByVal onlyNew As Boolean = True)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The three spam lists exist only while the servers run their tests and are set back to
        ' Nothing afterwards, so they are rebuilt on every run.
        SpamPhrasen = New colRegExList(True)
        BadWordList = New colBadWordList(True)
        WhiteList = New colWhiteList(True)

        Dim i As clsPOP3Server
        For Each i In Servers
            i.StartSpamTest()
        Next

        SpamPhrasen = Nothing
        BadWordList = Nothing
        WhiteList = Nothing
        If Not myFrmMail Is Nothing AndAlso myFrmMail.Visible Then
            myFrmMail.Data_update()
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Each timer report goes to both the tray tooltip and, when the list is open, its status bar.
    ''' </summary>
    Private Sub TimerCheck_TimerCheckMessage(ByVal Time2Start As String) Handles TimerCheck.TimerCheckMessage
        ni.Text = Time2Start
        If Not myFrmMail Is Nothing AndAlso myFrmMail.Visible Then
            myFrmMail.StatusBarPanel2.Text = Time2Start
        End If
    End Sub

End Module
