Imports POPinator

''' <summary>
''' Has no collection of its own but uses the program's shared state; the assembly-wide setting
''' keeps tests from running in parallel.
''' </summary>
Public Class ProgramTests

    ''' <summary>
    ''' Runs before every test, as xUnit makes a new instance per test.
    ''' </summary>
    Public Sub New()
        ResetProgram()
    End Sub

    <Fact>
    Public Sub ReloadOptionBuildsOneServerPerSavedAccount()
        Dim first As clsPOP3ServerSetting = Account("erstes")
        first.eMailAdresse = "erstes@example.org"
        LoadAccounts(first, Account("zweites"))

        ' One server per saved account, in the file's order; Find looks one up by its KontoID.
        Assert.Equal(2, Main.ServerSettings.Count)
        Assert.Equal(2, Main.Servers.Count)
        Assert.Equal("erstes", Main.Servers(0).ServerSettings.ServerName)
        Assert.Equal("erstes@example.org", Main.Servers.Find(first.KontoID).ServerSettings.eMailAdresse)
        Assert.True(Main.Servers(1).ServerSettings.Enabled)
        ' The user ID stays encrypted in memory and decrypts to the user name.
        Assert.Equal("erstes", New Security().DecryptText(Main.Servers(0).ServerSettings.UserID))
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAndReadBack()
        With Main.AppSetting
            .CheckInterval = 42
            .showFrmField = myEnums.showField.showLeft
            .MailFormSize = New Size(900, 600)
            .MailFormPos = New Point(10, 20)
            .BoxWithSound = True
            .SaveXML()
        End With
        ' A fresh Settings object, so the assertions can pass only if ReloadOption reads the
        ' values back from AppSettings.xml.
        Main.AppSetting = New Settings

        Optionen.ReloadOption()

        Assert.Equal(42, Main.AppSetting.CheckInterval)
        Assert.Equal(myEnums.showField.showLeft, Main.AppSetting.showFrmField)
        Assert.Equal(New Size(900, 600), Main.AppSetting.MailFormSize)
        Assert.Equal(New Point(10, 20), Main.AppSetting.MailFormPos)
        Assert.True(Main.AppSetting.BoxWithSound)
    End Sub

    <Fact>
    Public Sub ADamagedListFileIsKeptBeforeASaveOverwritesIt()
        ' Files that are not valid XML.
        For Each name As String In {"BadWords.xml", "Headers.xml"}
            IO.File.WriteAllText(IO.Path.Combine(Application.StartupPath, name), "<kaputt " & name)
        Next
        ' Loading a damaged file and saving must first keep the old text in a .bak file beside it,
        ' for each of the two list types.
        Call New colBadWordList(True).SaveXML()
        Call New colRegExList(True).SaveXML()

        For Each name As String In {"BadWords.xml", "Headers.xml"}
            Assert.Equal("<kaputt " & name, IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, name & ".bak")))
        Next
    End Sub

    <Fact>
    Public Sub QEncodedHeaderWordsAreDecodedInTheirLine()
        ' The header text begins with a POP3 "+OK" line, as a server reply would.
        Dim header As New clsHeaderArray(1, "Konto") With {.Header = "+OK" & vbCrLf &
            "From: =?iso-8859-1?Q?Carla_K=F6hler?= <carla@example.org>" & vbCrLf &
            "Subject: =?iso-8859-1?Q?Rabatt_10=?=" & vbCrLf}
        Dim mail As clsEMail = header.getHeader("Konto")
        ' In Q-encoding, underscores become spaces and =XX becomes a byte in the given charset. A
        ' lone "=" with no hex digits after it stays as it is, and the Subject keeps its leading
        ' blank.
        Assert.Equal("Carla Köhler <carla@example.org>", mail.From)
        Assert.Equal(" Rabatt 10=", mail.Subject)
    End Sub

    <Fact>
    Public Sub ARunningCheckOfAnUnknownAccountShowsTheTotals()
        ' With no data files, this loads an empty account list.
        Optionen.ReloadOption()
        ' ID999 matches no loaded account, so a running check falls back to the totals caption.
        Dim detail As New clsFormatKontoDetail(New clsThreadMsg With {.Name = "ID999", .isRunning = True})
        Assert.Equal("alle Konten", detail.CaptionText)
    End Sub

    <Fact>
    Public Sub SecurityEncryptsAndDecryptsBack()
        Dim crypt As New Security
        ' A round trip that includes a non-ASCII letter; an empty text must come back empty.
        Dim stored As String = crypt.EncryptText("geheim Ä")
        Assert.NotEqual("geheim Ä", stored)
        Assert.Equal("geheim Ä", crypt.DecryptText(stored))
        Assert.Equal(String.Empty, crypt.DecryptText(crypt.EncryptText(String.Empty)))
    End Sub

    ''' <summary>
    ''' Times are turned to UTC: 10:30 at +0100 gives 09:30. With no zone the time stays as it is
    ''' and a two-digit year is read in full. EST adds five hours, so 08:00 becomes 13:00, and -0130
    ''' adds 1:30, so 01:00 becomes 02:30.
    ''' </summary>
    <Theory>
    <InlineData("Tue, 15 Dec 2026 10:30:00 +0100", "2026-12-15 09:30:00")>
    <InlineData(" 15 Dec 26 10:30:00", "2026-12-15 10:30:00")>
    <InlineData("Mon, 1 Jun 2026 08:00 EST (Eastern)", "2026-06-01 13:00:00")>
    <InlineData("Fri, 1 Jan 2027 01:00:00 -0130", "2027-01-01 02:30:00")>
    Public Sub MailDatesAreReadAsUtc(ByVal header As String, ByVal utc As String)
        Dim d As New decodeMailDate(header)
        Assert.Equal(Date.Parse(utc, Globalization.CultureInfo.InvariantCulture), d.Datum)
        ' ToString shows the UTC value as day.month.year with a 24-hour time.
        Assert.Equal(d.Datum.ToString("dd.MM.yyyy HH:mm:ss"), d.ToString)
    End Sub

    <Fact>
    Public Sub UnreadableMailDatesGiveMinValue()
        ' Text that is no date, an impossible day such as 31 February, and an empty string all
        ' give Date.MinValue instead of an error.
        Assert.Equal(Date.MinValue, New decodeMailDate("kein Datum").Datum)
        Assert.Equal(Date.MinValue, New decodeMailDate("31 Feb 2026 10:00:00").Datum)
        Assert.Equal(Date.MinValue, New decodeMailDate(String.Empty).Datum)
    End Sub

    <Fact>
    Public Sub SizesAreShownInTheFittingUnit()
        ' AUTO picks the unit: 500 stays in bytes, 1536 is 1.5 × 1024 and shows as 1,5 KB, and 5 ×
        ' 1024 × 1024 shows as 5 MB. TO_KB without a unit turns 512 into 0,5, and Date.MinValue
        ' gives "noch nie".
        Assert.Equal("500 Byte", Tools.FormatByte2String(500, myEnums.valbevexFormatBytesConst.BYTES_AUTO, True))
        Assert.Equal("1,5 KB", Tools.FormatByte2String(1536, myEnums.valbevexFormatBytesConst.BYTES_AUTO, True))
        Assert.Equal("5 MB", Tools.FormatByte2String(5 * 1024 * 1024, myEnums.valbevexFormatBytesConst.BYTES_AUTO, True))
        Assert.Equal("0,5", Tools.FormatByte2String(512, myEnums.valbevexFormatBytesConst.BYTES_TO_KB, False))
        Assert.Equal("noch nie", Tools.Date2String(Date.MinValue))
    End Sub

    <Fact>
    Public Sub ContainsCommandLooksAtTheProgramsArguments()
        Dim args() As String = Environment.GetCommandLineArgs
        ' The test expects "/hiden" not to be among the host's arguments. When there is an
        ' argument, its upper-cased form must still match, so the lookup ignores case.
        Assert.False(Tools.ContainsCommand("/hiden"))
        If args.Length > 1 Then Assert.True(Tools.ContainsCommand(args(1).ToUpper))
    End Sub

    <Fact>
    Public Sub TheDefaultMailClientComesFromTheRegistry()
        Const clients As String = "Software\Clients\Mail"
        ' The default value names the client. Its shell\open\command holds a quoted path with a
        ' blank, followed by an argument, and only the path without quotes must come back.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(clients, False)
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(clients)
            key.SetValue("", "Testpost")
            key.CreateSubKey("Testpost\shell\open\command").SetValue("", """/opt/test post/post.exe"" -mail")
        End Using
        Assert.Equal("/opt/test post/post.exe", Tools.GetDefaultEMailClient)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(clients, False)
    End Sub

    <Fact>
    Public Sub EveryTimerTickReportsTheTimeLeft()
        Main.AppSetting.CheckEnabled = True
        Main.AppSetting.CheckInterval = 5
        Dim timer As New clsCheckTimer
        timer.ReStart()
        Dim reported As New List(Of String)
        AddHandler timer.TimerCheckMessage, Sub(text) reported.Add(text)
        ' The tick handler is private, so it is called by reflection with no sender and no event
        ' data.
        Dim tick As Reflection.MethodInfo = GetType(clsCheckTimer).GetMethod("_Timer_Elapsed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' With an interval of 5 minutes, each tick takes 30 seconds off and reports the time left:
        ' 5:00 goes to 4:30, then to 4:00.
        tick.Invoke(timer, New Object() {Nothing, Nothing})
        tick.Invoke(timer, New Object() {Nothing, Nothing})
        timer.Wait()
        Assert.Equal({"Zeit bis zum eMailcheck: 00:04:30", "Zeit bis zum eMailcheck: 00:04:00"}, reported)
    End Sub

End Class
