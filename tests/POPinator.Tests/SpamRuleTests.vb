Imports POPinator
Imports POPinator.myEnums

Public Class SpamRuleTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this constructor runs before
    ''' every test and replaces the shared word and rule lists, so words and rules added by one test
    ''' never reach the next.
    ''' </summary>
    Public Sub New()
        ResetProgram()
        Main.BadWordList = New colBadWordList
        Main.SpamPhrasen = New colRegExList
    End Sub

    ''' <summary>
    ''' Builds a mail for the account "Konto", runs the spam test on it and returns it for the
    ''' assertions. The default body is a single To header, so the header rules still see a
    ''' recipient that matches MailTo.
    ''' </summary>
    Private Shared Function Tested(ByVal from As String, ByVal subject As String, Optional ByVal body As String = "To: alice@example.org") As clsEMail
        Dim mail As New clsEMail("Konto") With {.From = from, .Subject = subject, .Body = body, .MailTo = "alice@example.org"}
        mail.SPAMtest()
        Return mail
    End Function

    ''' <summary>
    ''' Registers a built-in rule under its function name. The description "&lt;name&gt; trifft" is
    ''' the text the tests later look for in SpamTreffer. Priority Hoch makes one hit score 1.0.
    ''' </summary>
    Private Shared Sub Rule(ByVal funcName As String)
        Main.SpamPhrasen.Add(New clsRegEx(True, funcName, funcName & " trifft", SpamPriority.Hoch))
    End Sub

    <Fact>
    Public Sub SubjectWordsMatchLiterallyAndWithOneCharacterBetween()
        Main.BadWordList.Add(New clsBadWord("[SPAM]", SpamPath.spSubject, SpamPriority.Hoch))
        Main.BadWordList.Add(New clsBadWord("c++", SpamPath.spSubject, SpamPriority.Niedrig))

        ' The brackets and dashes show that each letter may have one character between it and the
        ' next. A Hoch word scores 1.0 and reaches the delete threshold in effect after
        ' ResetProgram.
        Dim hit As clsEMail = Tested("bob@example.org", "[S-P-A-M] Angebot")
        Assert.Equal(1.0F, hit.SpamScore)
        Assert.Contains("enthält den Text '[SPAM]'", hit.SpamTreffer)
        Assert.True(hit.MarkToDelete)
        ' A Niedrig hit scores 0.25, against 0.5 for Mittel and 1.0 for Hoch. "C++" matches "c++",
        ' so case is ignored and the plus signs are taken literally.
        Assert.Equal(0.25F, Tested("bob@example.org", "Kurs in C++").SpamScore)
        Assert.Equal(0.0F, Tested("bob@example.org", "SPAM Angebot").SpamScore)
        Assert.Equal(0.0F, Tested("[SPAM]@example.org", "Hallo").SpamScore)
    End Sub

    <Fact>
    Public Sub BlockedSendersAreFoundInTheSenderOnly()
        Main.BadWordList.Add(New clsBadWord("@hotgirl.com", SpamPath.spFrom, SpamPriority.Mittel))

        Dim hit As clsEMail = Tested("anna@hotgirl.com", "Hallo")
        Assert.Equal(0.5F, hit.SpamScore)
        Assert.Contains("gesperrter Absender", hit.SpamTreffer)
        Assert.False(hit.MarkToDelete)
        ' The reverse case: a sender word found in the subject does not count.
        Assert.Equal(0.0F, Tested("anna@example.org", "@hotgirl.com").SpamScore)
    End Sub

    <Fact>
    Public Sub WhitelistedSendersAreNeverSpam()
        Main.BadWordList.Add(New clsBadWord("@friend.example", SpamPath.WhiteList))
        Main.BadWordList.Add(New clsBadWord("Angebot", SpamPath.spSubject, SpamPriority.Hoch))

        Dim friendMail As clsEMail = Tested("kim@friend.example", "Angebot")
        ' The whitelist wins over the Hoch subject hit. The score is pinned to -1.0 and the mail
        ' is neither suspected nor marked.
        Assert.Equal(-1.0F, friendMail.SpamScore)
        Assert.False(friendMail.Spamverdacht)
        Assert.False(friendMail.MarkToDelete)
        Assert.Contains("Freunde Liste", friendMail.SpamTreffer)
        Dim marked As clsEMail = Tested("kim@other.example", "Angebot")
        Assert.True(marked.MarkToDelete)

        ' The sender is trusted later and the test runs again.
        Main.BadWordList.Add(New clsBadWord("@other.example", SpamPath.WhiteList))
        ' Running the test again on the same mail must clear the earlier MarkToDelete, so each run
        ' sets its result afresh rather than keeping old flags.
        marked.SPAMtest()
        Assert.False(marked.MarkToDelete)
    End Sub

    <Fact>
    Public Sub HeaderRulesFireOnMissingOrBlankFields()
        Rule("Header1")
        Rule("Header3")
        ' "»» FEHLT ««" is the sender the first case expects for a missing From. The second case
        ' shows a subject made only of spaces counts as blank.
        Assert.Equal(1.0F, Tested("»» FEHLT ««", "Hallo").SpamScore)
        Assert.Equal(1.0F, Tested("bob@example.org", "   ").SpamScore)
        Assert.Equal(0.0F, Tested("bob@example.org", "Hallo").SpamScore)
    End Sub

    <Fact>
    Public Sub SubjectRulesFindDisguisedWords()
        Rule("Subject2")
        Rule("Subject4")
        ' Letters split by dashes or dots still count as the word. An ordinary subject scores
        ' nothing.
        Assert.Equal(1.0F, Tested("bob@example.org", "Billig V-i-a-g-r-a").SpamScore)
        Assert.Equal(1.0F, Tested("bob@example.org", "f.r.e.e.x money").SpamScore)
        Assert.Equal(0.0F, Tested("bob@example.org", "Vortrag am Montag").SpamScore)
    End Sub

    <Fact>
    Public Sub TimeRulesCompareSendAndDeliveryDate()
        Rule("Time2")
        Rule("Time3")
        ' Delivery is 2:00:01 after sending in late, 1:01 before sending in early, and exactly one
        ' hour after in onTime. Only the first two are expected to fire a rule.
        Dim late As String = "Delivery-Date: Tue, 15 Dec 2026 13:00:01 +0100" & vbCrLf & "Date: Tue, 15 Dec 2026 11:00:00 +0100"
        Dim early As String = "Delivery-Date: Tue, 15 Dec 2026 09:59:00 +0100" & vbCrLf & "Date: Tue, 15 Dec 2026 11:00:00 +0100"
        Dim onTime As String = "Delivery-Date: Tue, 15 Dec 2026 12:00:00 +0100" & vbCrLf & "Date: Tue, 15 Dec 2026 11:00:00 +0100"
        Assert.Contains("Time2 trifft", Tested("bob@example.org", "Hallo", late).SpamTreffer)
        Assert.Contains("Time3 trifft", Tested("bob@example.org", "Hallo", early).SpamTreffer)
        Assert.Equal(0.0F, Tested("bob@example.org", "Hallo", onTime).SpamScore)
        ' Without a Delivery-Date header, neither time rule fires.
        Assert.Equal(0.0F, Tested("bob@example.org", "Hallo", "Date: Tue, 15 Dec 2026 11:00:00 +0100").SpamScore)
    End Sub

    <Fact>
    Public Sub OwnHeaderRulesAndTheProvidersScoreAreSearchedInTheHeader()
        ' The constructor without the leading Boolean adds the user's own pattern, which is
        ' matched against the header text in the body.
        Main.SpamPhrasen.Add(New clsRegEx("^X-RBL-Warning:*", "RBL", SpamPriority.Hoch))
        Rule("SpamAssin1")
        Assert.Equal(1.0F, Tested("bob@example.org", "Hallo", "X-RBL-Warning: listed").SpamScore)
        ' The provider's X-SpamScore header fires SpamAssin1 at 7 but not at 0.
        Assert.Equal(1.0F, Tested("bob@example.org", "Hallo", "X-SpamScore: 7").SpamScore)
        Assert.Equal(0.0F, Tested("bob@example.org", "Hallo", "X-SpamScore: 0").SpamScore)
    End Sub

    <Fact>
    Public Sub TheThresholdDecidesWhatIsMarkedForDeletion()
        Main.BadWordList.Add(New clsBadWord("Angebot", SpamPath.spSubject, SpamPriority.Mittel))
        ' A Mittel hit scores 0.5. At a threshold of 0.5 the mail is marked, so reaching the
        ' threshold is enough. At 0.75 it is only suspected.
        Main.AppSetting.SpamScore2Del = 0.5
        Assert.True(Tested("bob@example.org", "Angebot").MarkToDelete)
        Main.AppSetting.SpamScore2Del = 0.75
        Dim below As clsEMail = Tested("bob@example.org", "Angebot")
        Assert.False(below.MarkToDelete)
        Assert.True(below.Spamverdacht)
    End Sub

End Class
