Imports POPinator
Imports POPinator.myEnums

''' <summary>
''' Shares the one Pop3Server with Pop3Tests. xUnit runs the tests of one collection one after
''' another, which the shared program state needs.
''' </summary>
<Collection("POP3")>
Public Class OptionsTests

    Private ReadOnly Server As Pop3Server

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor resets data files, settings,
    ''' timer and messages before every test.
    ''' </summary>
    Public Sub New(ByVal server As Pop3Server)
        Me.Server = server
        ResetProgram()
        Main.TimerCheck = New clsCheckTimer
        Messages.Clear()
    End Sub

    Private Shared Function DataFile(ByVal name As String) As String
        Return IO.Path.Combine(Application.StartupPath, name)
    End Function

    ''' <summary>
    ''' Writes the accounts to Servers.xml and reloads them, then opens the options window through
    ''' the program. The form is read back from Main.myFrmOption, where OpenOption leaves it. With
    ''' no accounts, an empty list is saved.
    ''' </summary>
    Private Shared Function OpenOptions(ParamArray accounts() As clsPOP3ServerSetting) As frmOptions
        LoadAccounts(accounts)
        Main.OpenOption()
        Return Main.myFrmOption
    End Function

    <Fact>
    Public Sub OkSavesTheSettingsAndTheNewAccountAndPutsThemToWork()
        Dim frm As frmOptions = OpenOptions()
        frm.TabMain.SelectedTab = frm.TabMainServer
        frm.HoverGradientButton_ADD.PerformClick()
        frm.txtServerName.Text = "Neu"
        frm.txtServerHost.Text = "127.0.0.1"
        frm.txtServerUserID.Text = "neu"
        frm.txtServerPassword.Text = "pw"
        ' As when the user leaves each field.
        frm.ValidateChildren()
        frm.checkInterval.Value = 30
        ' The low spam priority must become a SpamScore2Del of 0.5, against the 1 that
        ' ResetProgram sets.
        frm.RadioButton_SPAM_Prio_Low.PerformClick()

        frm.btn_OK.PerformClick()

        ' Closing may hide or dispose the form; either counts as closed.
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
        Assert.Equal(30, Main.AppSetting.CheckInterval)
        Assert.Equal(0.5F, Main.AppSetting.SpamScore2Del)
        Assert.True(IO.File.Exists(DataFile("BadWords.xml")))
        ' Fresh settings and a reload prove that the values came from the saved files and not from
        ' memory.
        Main.AppSetting = New Settings
        Optionen.ReloadOption()
        Assert.Equal(30, Main.AppSetting.CheckInterval)
        Assert.Equal(1, Main.Servers.Count)
        Dim saved As clsPOP3ServerSetting = Main.Servers(0).ServerSettings
        Assert.Equal("Neu", saved.ServerName)
        ' The password is stored encrypted, so it differs from the typed text but decrypts back to
        ' it.
        Assert.NotEqual("pw", saved.Password)
        Assert.Equal("pw", New Security().DecryptText(saved.Password))
    End Sub

    <Fact>
    Public Sub CancelLeavesTheFilesAsTheyWere()
        ' Saved first so that AppSettings.xml exists and can be compared after Cancel.
        Main.AppSetting.SaveXML()
        Dim frm As frmOptions = OpenOptions(Account("bleibt"))
        ' Snapshots taken before any edit. Cancel must leave both texts unchanged, write no
        ' BadWords.xml and keep the interval at 15.
        Dim settings As String = IO.File.ReadAllText(DataFile("AppSettings.xml"))
        Dim servers As String = IO.File.ReadAllText(DataFile("Servers.xml"))
        frm.checkInterval.Value = 60
        frm.HoverGradientButton_DEL.PerformClick()

        frm.btn_Cancel.PerformClick()

        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
        Assert.Equal(settings, IO.File.ReadAllText(DataFile("AppSettings.xml")))
        Assert.Equal(servers, IO.File.ReadAllText(DataFile("Servers.xml")))
        Assert.False(IO.File.Exists(DataFile("BadWords.xml")))
        Assert.Equal(15, Main.AppSetting.CheckInterval)
    End Sub

    <Fact>
    Public Sub CancelAfterApplyKeepsTheAppliedAccounts()
        Dim frm As frmOptions = OpenOptions(Account("angewandt"))
        frm.TabMain.SelectedTab = frm.TabMainServer
        frm.btn_Edit.PerformClick()
        frm.txtServerName.Text = "verworfen"
        frm.ValidateChildren()

        ' Cancel drops the edited name. The following SaveOption writes what the program holds, so
        ' both memory and file must still show the applied name.
        frm.btn_Cancel.PerformClick()
        Optionen.SaveOption()

        Assert.Equal("angewandt", Main.ServerSettings(0).ServerName)
        Assert.Equal("angewandt", New colPOP3ServerSettingList(True).Item(0).ServerName)
    End Sub

    <Fact>
    Public Sub DeletingTheLastAndTheOnlyAccountLeavesTheWindowWorking()
        Dim frm As frmOptions = OpenOptions(Account("eins"), Account("zwei"), Account("drei"))
        frm.TabMain.SelectedTab = frm.TabMainServer
        ' Moves to the third account, deletes it and steps back; the file must then hold the first
        ' two accounts in their order.
        frm.NavBar1.gotoEnd.PerformClick()

        frm.HoverGradientButton_DEL.PerformClick()
        frm.NavBar1.gotoPrev.PerformClick()
        frm.btn_OK.PerformClick()
        Assert.Equal(New String() {"eins", "zwei"}, New colPOP3ServerSettingList(True).Cast(Of clsPOP3ServerSetting).Select(Function(s) s.ServerName))

        ' Deleting the only account and then navigating on the empty list must not throw, and OK
        ' must still close the window.
        frm = OpenOptions(Account("allein"))
        frm.TabMain.SelectedTab = frm.TabMainServer
        frm.HoverGradientButton_DEL.PerformClick()
        frm.NavBar1.gotoFirst.PerformClick()
        frm.btn_OK.PerformClick()
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
    End Sub

    <Fact>
    Public Sub AccountTestMarksOnlyAWorkingAccountTested()
        Server.AddMailbox("options")
        Dim good As clsPOP3ServerSetting = Account("options")
        Dim bad As clsPOP3ServerSetting = Account("options", "falsch")
        ' Both accounts start untested and disabled, so only the Test button can mark one as
        ' tested.
        good.Tested = False
        good.Enabled = False
        bad.Tested = False
        bad.Enabled = False
        Dim frm As frmOptions = OpenOptions(good, bad)
        frm.TabMain.SelectedTab = frm.TabMainServer

        ' Each account test shows its result modally, and WhileModal lets the test get through it.
        ' The first run is for the good account, the second, after gotoNext, for the wrong
        ' password.
        WhileModal(Sub() frm.HoverGradientButton_TEST.PerformClick())
        frm.NavBar1.gotoNext.PerformClick()
        WhileModal(Sub() frm.HoverGradientButton_TEST.PerformClick())
        ' The Enabled button is pressed on the bad account and then on the good one. Afterwards
        ' only the tested account is enabled; the untested one stays off.
        frm.HoverGradientButton_SERVER_Enabled.PerformClick()
        frm.NavBar1.gotoFirst.PerformClick()
        frm.HoverGradientButton_SERVER_Enabled.PerformClick()
        frm.btn_OK.PerformClick()

        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
        ' Exactly two messages, positive first, so each account test reported once and in order.
        Assert.Equal(2, Messages.Count)
        Assert.StartsWith("Positiv", Messages(0))
        Assert.StartsWith("Negativ", Messages(1))
        Assert.True(Main.Servers(0).ServerSettings.Tested, "tested")
        Assert.True(Main.Servers(0).ServerSettings.Enabled, "enabled")
        Assert.False(Main.Servers(1).ServerSettings.Tested)
        Assert.False(Main.Servers(1).ServerSettings.Enabled)
    End Sub

    ''' <summary>
    ''' Fills the input box with the text and confirms it.
    ''' </summary>
    Private Shared Function InputBoxAnswer(ByVal text As String) As Action(Of Form)
        ' Handles the first form that has a text box and ignores any other form, such as a message
        ' box. The answer is confirmed with the button captioned OK.
        Return Sub(f)
                   Dim box As TextBox = f.Controls.OfType(Of TextBox).FirstOrDefault
                   If box Is Nothing Then Return
                   box.Text = text
                   f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub WordsAreAddedToTheShownListAndEmptyOnesRefused()
        Dim frm As frmOptions = OpenOptions()
        ' Without arguments, the word goes to the subject list shown in ucListViewBadWord.
        WhileModal(Sub() frm.AddWord2List(), InputBoxAnswer("Gratis"))
        Assert.Contains("Gratis", frm.ucListViewBadWord.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

        ' Adding an address to the white list closes the window and saves. Both words are
        ' therefore found in the file afterwards.
        WhileModal(Sub() frm.AddWord2List("jemand@example.org", SpamPath.WhiteList), InputBoxAnswer("jemand@example.org"))
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
        Dim saved As New colBadWordList(True)
        Assert.True(saved.Contains("Gratis", SpamPath.spSubject))
        Assert.True(saved.Contains("jemand@example.org", SpamPath.WhiteList))

        frm = OpenOptions()
        ' An answer of blanks only must be refused: the window still closes, but the saved count
        ' is unchanged.
        WhileModal(Sub() frm.AddWord2List("x", SpamPath.spFrom), InputBoxAnswer("   "))
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
        Assert.Equal(saved.Count, New colBadWordList(True).Count)
    End Sub

    <Fact>
    Public Sub ResetToTheDefaultsKeepsTheOtherLists()
        ' Own entries in three lists, saved before the window opens.
        Dim own As New colBadWordList
        own.Add(New clsBadWord("eigenes", SpamPath.spSubject))
        own.Add(New clsBadWord("@spam.example", SpamPath.spFrom))
        own.Add(New clsBadWord("@friend.example", SpamPath.WhiteList))
        own.SaveXML()
        Dim frm As frmOptions = OpenOptions()

        ' Resetting to the defaults replaces only the subject words. The own subject word is gone
        ' and a default one is there, while the own sender and white-list entries stay and no
        ' default sender entry is added.
        frm.btnBadWord_Start.PerformClick()
        frm.btn_OK.PerformClick()

        Dim saved As New colBadWordList(True)
        Assert.False(saved.Contains("eigenes", SpamPath.spSubject))
        Assert.True(saved.Contains("viagra", SpamPath.spSubject) OrElse saved.Contains("xxx", SpamPath.spSubject))
        Assert.True(saved.Contains("@spam.example", SpamPath.spFrom))
        Assert.True(saved.Contains("@friend.example", SpamPath.WhiteList))
        Assert.False(saved.Contains("@hotgirl.com", SpamPath.spFrom))
    End Sub

    <Fact>
    Public Sub ImportTakesPop3AccountsFromTheMailProgramsOnce()
        Const key As String = "Software\Microsoft\Internet Account Manager\Accounts\"
        ' Clears the mail program's account keys, so that only the two made here exist.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(key, False)
        Using account As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(key & "00000001")
            account.SetValue("Account Name", "Importiert")
            account.SetValue("POP3 Server", "pop.example.org")
            account.SetValue("POP3 User Name", "imp")
            account.SetValue("SMTP Email Address", "imp@example.org")
        End Using
        ' An account with only an IMAP server, which the import must pass over.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey(key & "00000002").SetValue("IMAP Server", "imap.example.org")
        Dim frm As frmOptions = OpenOptions()

        ' The first import takes the one POP3 account; the second finds it already present and
        ' takes none.
        Assert.Contains("1 Outlook Express Konten", frm.ImportKonten())
        Assert.Contains("0 Outlook Express Konten", frm.ImportKonten())

        Dim imported As clsPOP3ServerSetting = frm.Option_ServerList(0)
        Assert.Equal(1, frm.Option_ServerList.Count)
        Assert.Equal("Importiert", imported.ServerName)
        ' The imported user name is stored encrypted, as typed ones are.
        Assert.Equal("imp", New Security().DecryptText(imported.UserID))
        Assert.Equal("imp@example.org", imported.eMailAdresse)
        ' Cancelling and removing the key keep the import out of later tests.
        frm.btn_Cancel.PerformClick()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(key, False)
    End Sub

End Class
