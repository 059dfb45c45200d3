Imports POPinator

<Collection("POP3")>
Public Class Pop3Tests

    Private ReadOnly Server As Pop3Server

    ''' <summary>
    ''' A sender with a display name and a B-encoded UTF-8 subject.
    ''' </summary>
    Private Const Encoded As String = "From: ""Bob Sender"" <bob@example.org>
To: alice@example.org
Subject: =?utf-8?B?R3LDvMOfZSBhdXMgQmVybGlu?=
Date: Tue, 15 Dec 2026 10:00:00 +0100
Message-ID: <1@example.org>

Hallo Alice
"
    ''' <summary>
    ''' A Q-encoded ISO-8859-1 subject.
    ''' </summary>
    Private Const Latin1 As String = "From: ""Carla"" <carla@example.org>
To: alice@example.org
Subject: =?iso-8859-1?Q?Sch=F6ne_Woche?=
Date: Tue, 15 Dec 2026 11:00:00 +0100
Message-ID: <2@example.org>

Text
"
    ''' <summary>
    ''' No From header at all.
    ''' </summary>
    Private Const NoSender As String = "To: alice@example.org
Subject: Ohne Absender
Date: Tue, 15 Dec 2026 12:00:00 +0100
Message-ID: <3@example.org>

Text
"
    ''' <summary>
    ''' A Delivery-Date later than the Date header, and a longer body for the size and complete-mail
    ''' checks.
    ''' </summary>
    Private Const Late As String = "Delivery-Date: Tue, 15 Dec 2026 16:30:00 +0100
From: ""Dora"" <dora@example.org>
To: alice@example.org
Subject: Spaet
Date: Tue, 15 Dec 2026 12:00:00 +0100
Message-ID: <4@example.org>

Der ganze Text der Mail
"

    Public Sub New(ByVal server As Pop3Server)
        Me.Server = server
        ResetProgram()
    End Sub

    Private Shared Function Mail(ByVal srv As clsPOP3Server, ByVal id As String) As clsEMail
        ' Single throws unless exactly one mail's ID contains the piece, such as "<1@".
        Return srv.Messages.Cast(Of clsEMail).Single(Function(m) m.ID.Contains(id))
    End Function

    <Fact>
    Public Sub CheckListsTheDecodedHeadersAndEndsItsThread()
        Server.AddMailbox("check", Encoded, Latin1, NoSender, Late)
        LoadAccounts(Account("check"))
        Dim srv As clsPOP3Server = Main.Servers(0)

        ' CheckAndWait returns True once the account's thread message no longer shows as running.
        Assert.True(CheckAndWait(srv))

        Assert.Equal(4, srv.Messages.Count)
        ' No thread is left running, and the account status shows the count as "OK (4)".
        Assert.Equal(0, Main.myThreadMsg.RunningThreads)
        Assert.Equal("OK (4)", Main.myThreadMsg(srv.ServerSettings.KontoID).Message)
        ' The subject keeps the blank that followed "Subject:".
        Assert.Equal(" Grüße aus Berlin", Mail(srv, "<1@").Subject)
        Assert.Equal("""Bob Sender"" <bob@example.org>", Mail(srv, "<1@").From)
        Assert.Contains("Schöne", Mail(srv, "<2@").Subject)
        ' A mail without a sender gets a From text starting with "»»".
        Assert.StartsWith("»»", Mail(srv, "<3@").From)
        Assert.True(Mail(srv, "<4@").Size > 100)
        Assert.True(Mail(srv, "<4@").isNeu)
        ' Dates are held in UTC: 12:00 at +0100 gives 11:00, and the Delivery-Date of 16:30 at
        ' +0100 gives 15:30.
        Assert.Equal(New Date(2026, 12, 15, 11, 0, 0), Mail(srv, "<4@").SendDate.Datum)
        Assert.Equal(New Date(2026, 12, 15, 15, 30, 0), Mail(srv, "<4@").DeliveryDate.Datum)

        ' A second check of the same mailbox no longer counts the mail as new.
        Assert.True(CheckAndWait(srv))
        Assert.False(Mail(srv, "<4@").isNeu)
    End Sub

    <Fact>
    Public Sub MarkedMailIsDeletedOnTheServerAndTheWholeMailCanBeRead()
        Server.AddMailbox("delete", Encoded, Late)
        LoadAccounts(Account("delete"))
        Dim srv As clsPOP3Server = Main.Servers(0)
        Assert.True(CheckAndWait(srv))

        ' The program reads the whole mail on its window thread, which has no name.
        Dim whole As String = Nothing
        Dim reader As New Threading.Thread(Sub() whole = srv.getCompleteMail(Mail(srv, "<4@").MailNumber))
        reader.Start()
        reader.Join()
        Assert.Contains("Der ganze Text der Mail", whole)

        Mail(srv, "<1@").MarkToDelete = True
        Main.Servers.startEmailDelete(srv)
        ' Waits for the delete thread to end and for the list to shrink to the one unmarked mail.
        Assert.True(WaitFor(Function() Not Main.myThreadMsg(srv.ServerSettings.KontoID).isRunning AndAlso srv.Messages.Count = 1))

        ' The server's Maildir holds one file, the account counted one deletion, and the mail left
        ' is the unmarked one.
        Assert.Equal(1, Server.MailCount("delete"))
        Assert.Equal(1, srv.ServerSettings.MailsDeletetd)
        Assert.Equal("<4@example.org>", srv.Messages(0).ID)
    End Sub

    <Fact>
    Public Sub MarkingAMailInTheWantedViewTakesItOutOfThatView()
        Server.AddMailbox("view", Encoded, Late)
        LoadAccounts(Account("view"))
        Assert.True(CheckAndWait(Main.Servers(0)))
        Main.TimerCheck = New clsCheckTimer
        ' Opens the mail window through the program's menu handler, which leaves the form in
        ' Main.myFrmMail.
        Main.MenuViewEMailsForm(Nothing, Nothing)
        Dim frm As frmMails = Main.myFrmMail
        Try
            ' Shows the wanted mails, which are both mails on the server.
            frm.grdButton_Show_OK.PerformClick()
            Assert.Equal(2, frm.lvw1.Items.Count)

            frm.lvw1.Items(0).Checked = True
            ' Processes pending window messages before the list is counted again.
            Application.DoEvents()

            ' The checked mail leaves the list and is counted as marked for deletion.
            Assert.Equal(1, frm.lvw1.Items.Count)
            Assert.Equal(1, Main.Servers.Mark2Del)
        Finally
            ' Cleared and disposed even when an assertion fails, so that later tests do not find
            ' this window.
            Main.myFrmMail = Nothing
            frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AccountTestTellsRightFromWrong()
        Server.AddMailbox("tester")
        Dim right As New clsPOP3Server(Nothing) With {.ServerSettings = Account("tester")}
        Assert.StartsWith("Positiv", right.Test())
        Assert.True(right.ServerSettings.Tested)

        Dim wrong As New clsPOP3Server(Nothing) With {.ServerSettings = Account("tester", "falsch")}
        Assert.StartsWith("Negativ", wrong.Test())
        Assert.False(wrong.ServerSettings.Tested)

        ' Nothing listens on 11119, so the account test must also give a negative result and leave
        ' the account disabled.
        Dim nobody As New clsPOP3Server(Nothing) With {.ServerSettings = Account("tester", port:=11119)}
        Assert.StartsWith("Negativ", nobody.Test())
        Assert.False(nobody.ServerSettings.Enabled)
    End Sub

End Class
