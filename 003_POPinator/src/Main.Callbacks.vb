Partial Module Main

    ''' <summary>
    ''' The window thread of the program and its context; set once at the start.
    ''' </summary>
    Private UIThread As Threading.Thread
    Private UIContext As Threading.SynchronizationContext

    Private Sub InitUIThread()
        UIThread = Threading.Thread.CurrentThread
        UIContext = New WindowsFormsSynchronizationContext
    End Sub

    ''' <summary>
    ''' Hands work that a timer or account thread reports to the window thread. Returns True when
    ''' it was handed on, so the caller stops; False on the window thread itself, or before the
    ''' program has started.
    ''' </summary>
    Friend Function InvokeOnUIThread(ByVal work As Action) As Boolean
        If UIContext Is Nothing OrElse Threading.Thread.CurrentThread Is UIThread Then Return False
        UIContext.Post(Sub(state) work(), Nothing)
        Return True
    End Function

    ''' <summary>
    ''' The CallBack of every account: its check or deletion has ended.
    ''' </summary>
    Public Sub CheckEnded(ByVal ThreadName As String)
        If InvokeOnUIThread(Sub() CheckEnded(ThreadName)) Then Exit Sub
        myThreadMsg.EndThread(ThreadName)
    End Sub

    ''' <summary>
    ''' OK and Apply take the settings and accounts of the options window, save them and put them
    ''' to work; OK and Cancel close the window.
    ''' </summary>
    Private Sub myFrmOption_FormClosed(ByVal Result As DialogResult) Handles myFrmOption.FormClosed
        If Result <> DialogResult.Cancel Then
            AppSetting = myFrmOption.Option_AppSettings
            ServerSettings = myFrmOption.Option_ServerList
            Optionen.SaveOption()
            ' Main reads back what was saved, so that the window's later edits stay its own.
            Optionen.ReloadOption()
            CreateThreadHandler()
            If myFrmMail IsNot Nothing Then
                myFrmMail.XPanderKontenSetup()
                myFrmMail.Data_show()
            End If
            TimerCheck.updateStatus()
            Dim autoStart As New clsAutoStart
            autoStart.Status = AppSetting.AutoStart
        End If
        If Result <> DialogResult.Ignore Then myFrmOption.Close()
        Cursor.Current = Cursors.Default
    End Sub

End Module
