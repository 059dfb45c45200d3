Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Net.Sockets
Imports POPinator.myEnums
Imports POPinator.Main
Imports POPinator.Tools
''' <summary>
''' Pop3Util wraps one TCP connection to a POP3 server. The constructor connects and checks the
''' greeting, SendCommand writes a raw command and waits for the reply, and Dispose closes the
''' stream and the client.
''' </summary>
Public Class Pop3Util
    Implements System.IDisposable
    Private m_server As String
    Private m_port As String
    Private m_NS As NetworkStream
    Private m_Client As TcpClient
    ''' <summary>
    ''' Idle time in milliseconds that GetResponse waits after the last received bytes before it
    ''' stops looking for the end marker.
    ''' </summary>
    Private m_Delay As Integer 'msec

    ''' <summary>
    ''' Connects, then reads the greeting using the single-line rule of GetResponse. Three cases all
    ''' end in an Exception "Connection Failed": a greeting not starting with "+OK", a greeting
    ''' shorter than three characters (Substring throws), and any socket error. Where there is a
    ''' cause, it becomes the inner exception.
    ''' </summary>
    Public Sub New(ByVal server As String, ByVal port As Integer, ByVal delay As Integer)
        Try
            m_Client = New TcpClient
            m_Client.Connect(server, port)
            m_NS = m_Client.GetStream
            m_Delay = delay    'msec
            Dim localResponse As String = GetResponse()

            Dim sresponse As String = localResponse.Trim()
            If sresponse.Substring(0, 3) <> "+OK" Then
                Throw New Exception("Connection Failed")
            End If
        Catch ex As SocketException
            Throw New Exception("Connection Failed", ex)
        Catch ex As Exception
            Throw New Exception("Connection Failed", ex)
        End Try
    End Sub

    Private Function GetResponse() As String
        Return GetResponse(False, False)
    End Function

    ''' <summary>
    ''' Collects ASCII text in chunks of up to 255 bytes until the end marker appears or no new data
    ''' has come for m_Delay ms, then returns the text before the marker. The marker is CRLF for
    ''' one-line replies, a blank line (CRLF CRLF) when multiLine is set, and CRLF "." CRLF when
    ''' Completed is set; Completed wins if both are true. Example: "+OK 2 320" CRLF comes back as
    ''' "+OK 2 320". On timeout the text gathered so far is returned as is, and any exception yields
    ''' an empty string.
    ''' </summary>
    Private Function GetResponse(ByVal multiLine As Boolean, ByVal Completed As Boolean) As String
        Dim s As String = String.Empty
        Dim bData(255) As Byte
        Dim startTime As Date = Now 'Date.Now
        Dim iCount As Integer
        Dim sEndMarker As String = vbCrLf

        If multiLine Then
            sEndMarker = vbCrLf & vbCrLf
        End If
        If Completed Then
            sEndMarker = vbCrLf & "." & vbCrLf
        End If

        Dim RespEnd As Integer
        Try
            Do
                While m_NS.DataAvailable
                    ' Restarting the clock on each read makes m_Delay an idle timeout, so a long
                    ' reply that keeps arriving is not cut off.
                    startTime = Now 'Date.Now
                    iCount = m_NS.Read(bData, 0, 255)
                    s += New String(Encoding.ASCII.GetChars(bData, 0, iCount))
                End While

                ' The marker is searched in the whole buffer on every pass, so it is found even
                ' when it is split across two reads.
                RespEnd = s.IndexOf(sEndMarker)
                If RespEnd >= 0 Then
                    s = s.Substring(0, RespEnd)
                    Exit Do
                End If
            Loop Until Now.Subtract(startTime).TotalMilliseconds > m_Delay
        Catch ex As Exception
            Return String.Empty
        End Try
        Return s
    End Function

    Public Function SendCommand(ByVal command As String) As String
        Return SendCommand(command, False, False)
    End Function

    ''' <summary>
    ''' The command text must already end in CRLF; the command constants of clsPOP3Server supply it.
    ''' Encoding.ASCII replaces characters outside ASCII before sending. Write and read errors are
    ''' swallowed and come back as an empty string, which IsPositive treats as a negative reply.
    ''' </summary>
    Public Function SendCommand(ByVal command As String, ByVal multiLine As Boolean, ByVal Completed As Boolean) As String
        Try
            Dim bytesToSend() As Byte = Encoding.ASCII.GetBytes(command)
            m_NS.Write(bytesToSend, 0, bytesToSend.GetLength(0))
            Return GetResponse(multiLine, Completed)
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Closes the stream before the client; the Nothing checks let Dispose run even when a field
    ''' was never set.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If m_NS IsNot Nothing Then m_NS.Close()
        If m_Client IsNot Nothing Then m_Client.Close()
    End Sub
End Class

''' <summary>
''' Plain data holder for the sender, subject and message ID of one mail; the constructor fills all
''' three fields.
''' </summary>
Public Class NewEmailEventArgs
    Private m_From As String
    Private m_Subject As String
    Private m_MessageID As String

    Public Property From As String
        Get
            Return m_From
        End Get
        Set(ByVal value As String)
            m_From = value
        End Set
    End Property

    Public Property Subject As String
        Get
            Return m_Subject
        End Get
        Set(ByVal value As String)
            m_Subject = value
        End Set
    End Property

    Public Property MessageID As String
        Get
            Return m_MessageID
        End Get
        Set(ByVal value As String)
            m_MessageID = value
        End Set
    End Property

    Public Sub New(ByVal msgFrom As String, ByVal msgSubject As String, ByVal msgMessageID As String)
        m_From = msgFrom
        m_MessageID = msgMessageID
        m_Subject = msgSubject
    End Sub
End Class

''' <summary>
''' Runs the POP3 dialogues for the one account described by ServerSettings: refreshing the message
''' list, deleting marked messages, testing the login and fetching one whole mail. Each public
''' operation opens its own Pop3Util connection, logs in, does its work and sends QUIT. Progress
''' goes out through the ThreadMessage event and, for the list operations, through the CallBack
''' passed to the constructor.
''' </summary>
Public Class clsPOP3Server

    ''' <summary>
    ''' Command templates: {0} and {1} are filled with String.Format, and the trailing CRLF ends the
    ''' command line as POP3 requires.
    ''' </summary>
    Private Const UserCmd As String = "USER {0}" & vbCrLf
    Private Const PassCmd As String = "PASS {0}" & vbCrLf
    Private Const StatCmd As String = "STAT" & vbCrLf
    Private Const ListCmd As String = "LIST {0}" & vbCrLf
    Private Const TopCmd As String = "TOP {0} {1}" & vbCrLf
    Private Const RetCmd As String = "RETR {0}" & vbCrLf
    Private Const QuitCmd As String = "QUIT" & vbCrLf
    Private Const DeleteCmd As String = "DELE {0}" & vbCrLf
    Private Const PositiveResponse As String = "+OK"

    ''' <summary>
    ''' Reports progress per thread: ThreadName is the caller's thread name, msg a short status text
    ''' and Servermeldung a longer text. The status texts "_TOTAL" and "_CUR" carry a number in the
    ''' third argument: the mailbox count from STAT and the message number being read.
    ''' </summary>
    Public Event ThreadMessage(ByVal ThreadName As String, _
                               ByVal msg As String, _
                               ByVal Servermeldung As String)

    Private CallBackMethod As CallBack
    Private m_ServerSettings As clsPOP3ServerSetting
    Private m_UnreadMessages As Integer
    Private m_Messages As colMessageList
    Private m_LastMsg As String = "n.a."
    ''' <summary>
    ''' Mailbox size in bytes and message count from the latest successful STAT; both start at 0,
    ''' since Nothing for a numeric type is zero.
    ''' </summary>
    Private m_lastSize As Long = Nothing
    Private m_LastCount As Integer = Nothing

    Public Sub New(ByVal cb As CallBack)
        CallBackMethod = cb
    End Sub

    ''' <summary>
    ''' Tries up to ServerSettings.ConnectTry times to connect, log in and read the list, pausing 2
    ''' seconds after each failed attempt. With mail present it sends LIST n and TOP n 0 for every
    ''' number from 1 to the STAT count and copies the results into m_Messages; an empty mailbox
    ''' replaces m_Messages with an empty list. After QUIT it reports the count and runs
    ''' StartSpamTest. CallBackMethod is called once at the end, whether or not an attempt
    ''' succeeded. Example: STAT "+OK 3 4500" sets m_LastCount to 3, so messages 1, 2 and 3 are
    ''' read.
    ''' </summary>
    Public Sub ConnectAndRefresh()
        Dim pop3 As Pop3Util
        Dim threadName As String = Threading.Thread.CurrentThread.Name
        If m_Messages Is Nothing Then
            m_Messages = New colMessageList
        End If

        For i As Integer = 1 To ServerSettings.ConnectTry
            RaiseEvent ThreadMessage(threadName, "verbinde (" & i & ")", "")
            pop3 = Connect()
            If pop3 IsNot Nothing Then
                RaiseEvent ThreadMessage(threadName, "anmelden", "")
                If LogIn(pop3) Then
                    If ExistMailsOnServer(pop3) Then
                        Dim colHD As New colHeaderArrayList
                        Dim i2 As Integer

                        'lese Daten, nur einzelnd anfordern
                        For i2 = 1 To m_LastCount
                            ' POP3 numbers messages from 1. Each number gets its own LIST and TOP
                            ' request, so size and header stay paired with that number.
                            RaiseEvent ThreadMessage(Threading.Thread.CurrentThread.Name, "_CUR", i2.ToString)
                            Dim myHD As New clsHeaderArray(i2, m_ServerSettings.ServerName)
                            myHD.Size = GetMailSize(i2, pop3)
                            myHD.Header = GetMailHeader(i2, pop3)
                            colHD.Add(myHD)
                        Next i2

                        'lese E-Mail Headerdaten für Anzeige
                        m_Messages.CopyFrom(colHD)
                    Else
                        m_Messages = New colMessageList
                    End If
                    RaiseEvent ThreadMessage(threadName, "trennen", "")
                    pop3.SendCommand(QuitCmd)

                    If m_Messages.Count = 0 Then
                        RaiseEvent ThreadMessage(threadName, "leer", "Kontoabfrage OK, keine E-Mail")
                    Else
                        RaiseEvent ThreadMessage(threadName, "OK (" & m_Messages.Count & ")", "Kontoabfrage OK, " & m_Messages.Count & " E-Mail")
                    End If
                    'Messages abgefragt
                    StartSpamTest()
                    Exit For
                Else
                    RaiseEvent ThreadMessage(threadName, "ERROR ", "LogIn fehlgeschlagen (keine Anmeldung möglich)")
                End If
            Else
                RaiseEvent ThreadMessage(threadName, "ERROR ", "Es konnte keine Verbindung hergestellt werden")
                If pop3 IsNot Nothing Then pop3.Dispose()
            End If
            Threading.Thread.Sleep(2000)
        Next
        CallBackMethod(Threading.Thread.CurrentThread.Name)
    End Sub


    ''' <summary>
    ''' Sends DELE for every message with MarkToDelete, using the MailNumber stored at the last
    ''' refresh, so it relies on the server numbering being unchanged since then. The server only
    ''' removes messages once QUIT ends the session, which is why QUIT follows the loop. Each
    ''' accepted DELE adds one to ServerSettings.MailsDeletetd and the message size to MailsDelSize.
    ''' Afterwards ConnectAndRefresh reloads the list and also fires the callback; with nothing
    ''' marked, only the callback is called.
    ''' </summary>
    Public Sub DeleteMarkMails()
        Dim d As String
        Dim MailCount As Integer
        Dim threadName As String = Threading.Thread.CurrentThread.Name
        If (m_Messages Is Nothing) OrElse (m_Messages.CountMark2Del < 1) Then
            RaiseEvent ThreadMessage(threadName, "nichts markiert", "")
            CallBackMethod(Threading.Thread.CurrentThread.Name)
            Exit Sub
        End If

        For i As Integer = 1 To ServerSettings.ConnectTry
            RaiseEvent ThreadMessage(threadName, "verbinden (" & i & ")", "")
            Dim pop3 As Pop3Util = Connect()
            If pop3 IsNot Nothing Then
                RaiseEvent ThreadMessage(threadName, "anmelden", "")
                If LogIn(pop3) Then
                    Dim item As clsEMail
                    Dim MailEnumerator As MessageEnumerator = m_Messages.GetEnumerator
                    While MailEnumerator.MoveNext
                        item = MailEnumerator.Current
                        If item.MarkToDelete Then
                            ' MailCount is the number of accepted deletions so far, so the first
                            ' marked message is shown as Nr.0.
                            RaiseEvent ThreadMessage(threadName, String.Format("markiere Nr.{0}", MailCount), "")
                            If Markiere2Delete(item.MailNumber, pop3) Then
                                ServerSettings.MailsDeletetd += 1
                                ServerSettings.MailsDelSize += item.Size
                                MailCount += 1
                            End If
                        End If
                    End While
                    RaiseEvent ThreadMessage(threadName, "löschen", "")
                    d = pop3.SendCommand(QuitCmd)
                    Exit For
                Else
                    RaiseEvent ThreadMessage(threadName, "ERROR ", "Login fehlgeschlagen (keine Anmeldung möglich)")
                End If
            Else
                If pop3 IsNot Nothing Then pop3.Dispose()
            End If
            RaiseEvent ThreadMessage(threadName, "warte", "")
            Threading.Thread.Sleep(2000)
        Next
        ConnectAndRefresh()
        RaiseEvent ThreadMessage(threadName, "OK (-" & MailCount.ToString & ")", "OK " & MailCount.ToString & "Mail(s) gelöscht")
    End Sub

    ''' <summary>
    ''' Checks connection, user name and password once, without retries, and returns a German result
    ''' text. Tested becomes True only when both USER and PASS are accepted. Exceptions during the
    ''' dialogue become a "Negativ - " text with the exception details.
    ''' </summary>
    Public Function Test() As String
        ServerSettings.Tested = False
        Dim pop3 As Pop3Util
        Dim x As String = String.Empty
        pop3 = Connect(x)
        If pop3 IsNot Nothing Then
            Try
                If SendUserName(pop3) Then
                    If SendPassword(pop3) Then
                        ServerSettings.Tested = True
                        x = "Positiv - Postfach kann abgefragt werden!"
                    Else
                        x = "Negativ - Fehler bei der Passwort Kontrolle!"
                    End If
                Else
                    x = "Negativ - Username konnte nicht gefunden werden"
                End If
                pop3.SendCommand(QuitCmd)
                pop3.Dispose()
                ServerSettings.LastRefreshed = Now
            Catch ex As Exception
                x = "Negativ - " & ex.ToString
            End Try
        Else
            If x.Equals(String.Empty) Then
                x = "Negativ - Es konnte keine Verbindung hergestellt werden"
            Else
                x = "Negativ - " & x
            End If
        End If
        Return x
    End Function

    Public Property ServerSettings() As clsPOP3ServerSetting
        Get
            Return m_ServerSettings
        End Get
        Set(ByVal value As clsPOP3ServerSetting)
            m_ServerSettings = value
        End Set
    End Property
    Public ReadOnly Property Messages() As colMessageList
        Get
            Return m_Messages
        End Get
    End Property
    Public ReadOnly Property UnreadMessages() As Integer
        Get
            Return m_UnreadMessages
        End Get
    End Property
    Public ReadOnly Property LastSize() As Long
        Get
            Return m_lastSize
        End Get
    End Property
    Public ReadOnly Property LastCount() As Integer
        Get
            Return m_LastCount
        End Get
    End Property
    Public Property LetzteMeldung() As String
        Get
            Return m_LastMsg
        End Get
        Set(ByVal value As String)
            m_LastMsg = value
        End Set
    End Property
    Public Function GetMailsCount() As Integer
        If m_Messages Is Nothing Then Return 0
        Return m_Messages.Count
    End Function
    ''' <summary>
    ''' Adds up Size over all messages in m_Messages; no list gives 0.
    ''' </summary>
    Public Function GetMailsSize() As Long
        If m_Messages Is Nothing Then Return 0
        Dim mSize As Long
        Dim Element As clsEMail
        Dim MailEnumerator As MessageEnumerator = m_Messages.GetEnumerator
        While MailEnumerator.MoveNext
            Element = MailEnumerator.Current
            mSize += Element.Size
        End While
        Return mSize
    End Function

    ''' <summary>
    ''' Creates the shared SpamPhrasen, BadWordList and WhiteList lists when they are still Nothing,
    ''' so no message's SPAMtest runs before they exist. Does nothing when there is no list or it is
    ''' empty.
    ''' </summary>
    Public Sub StartSpamTest()
        If m_Messages Is Nothing Then Return
        If m_Messages.Count = 0 Then Return

        If SpamPhrasen Is Nothing Then SpamPhrasen = New colRegExList(True)
        If BadWordList Is Nothing Then BadWordList = New colBadWordList(True)
        If WhiteList Is Nothing Then WhiteList = New colWhiteList(True)

        Dim Element As clsEMail
        Dim MailEnumerator As MessageEnumerator = m_Messages.GetEnumerator
        While MailEnumerator.MoveNext
            Element = MailEnumerator.Current
            Element.SPAMtest()
        End While
    End Sub

    ''' <summary>
    ''' Passes the message count from the last STAT for the configured address to
    ''' UnreadMailCount.SetCount; skipped when no address is set.
    ''' </summary>
    Public Sub WriteUnreadMailCount()
        If (m_ServerSettings.eMailAdresse Is Nothing) OrElse (m_ServerSettings.eMailAdresse.Equals(String.Empty)) Then Exit Sub
        With m_ServerSettings
            Try
                UnreadMailCount.SetCount(.eMailAdresse, m_LastCount, GetDefaultEMailClient)
            Catch ex As Exception
                'not all email clients allow changing the UI by modifing registry keys
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Returns a connected Pop3Util, or Nothing when the constructor throws, since the function
    ''' then ends without reaching a Return.
    ''' </summary>
    Private Function Connect(Optional ByVal msg As String = "OK") As Pop3Util
        Dim pop3 As Pop3Util
        Try
            pop3 = New Pop3Util(ServerSettings.Host, ServerSettings.Port, ServerSettings.networkDelay)
            Return pop3
        Catch ex As Exception
            msg = ex.Message
            If pop3 IsNot Nothing Then
                pop3.Dispose()
                pop3 = Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Compares the first three characters with "+OK", ignoring case; Nothing, empty and shorter
    ''' text count as negative. Example: "-ERR no such message" gives "-ER", so the result is False.
    ''' </summary>
    Private Function IsPositive(ByVal response As String) As Boolean
        If (response Is Nothing) OrElse (response Is String.Empty) OrElse (response.Length < 3) Then Return False
        Dim sresponse As String = response.Substring(0, 3).ToUpper
        Return sresponse.Equals(PositiveResponse.ToUpper)
    End Function
    ''' <summary>
    ''' The stored UserID is decrypted with Security.DecryptText just before USER is sent.
    ''' </summary>
    Private Function SendUserName(ByVal POP3 As Pop3Util) As Boolean
        Dim crypt As New Security
        Dim unencrypted_userID As String = crypt.DecryptText(ServerSettings.UserID)
        Dim response As String = POP3.SendCommand(String.Format(UserCmd, unencrypted_userID))
        Return IsPositive(response)
    End Function
    Private Function SendPassword(ByVal POP3 As Pop3Util) As Boolean
        Dim crypt As New Security
        Dim unencrypted_pwd As String = crypt.DecryptText(ServerSettings.Password)
        Dim response As String = POP3.SendCommand(String.Format(PassCmd, unencrypted_pwd))
        Return IsPositive(response)
    End Function

    ''' <summary>
    ''' PASS is only sent once USER was accepted; any rejection ends in False, the default value of
    ''' the Boolean result.
    ''' </summary>
    Private Function LogIn(ByVal POP3 As Pop3Util) As Boolean
        If SendUserName(POP3) Then
            If SendPassword(POP3) Then
                Return True
            End If
        End If
    End Function

    Private Function Markiere2Delete(ByVal MailNumber As Integer, ByVal POP3 As Pop3Util) As Boolean
        Dim response As String = POP3.SendCommand(String.Format(DeleteCmd, MailNumber))
        Return IsPositive(response)
    End Function

    ''' <summary>
    ''' Sends STAT and parses the "+OK count size" reply: "+OK 2 320" sets m_LastCount to 2 and
    ''' m_lastSize to 320, stamps LastRefreshed and raises "_TOTAL". Returns True only for a
    ''' positive reply with at least one message; a negative reply leaves the previous count
    ''' untouched.
    ''' </summary>
    Private Function ExistMailsOnServer(ByVal POP3 As Pop3Util) As Boolean
        Dim response As String = POP3.SendCommand(StatCmd)
        If IsPositive(response) Then
            Const pattern As String = "\+OK\s*(?<MsgCount>\d*)\s*(?<MsgSize>\d*)"
            Dim options As RegexOptions = RegexOptions.ExplicitCapture
            Dim reg As New Regex(pattern, options)
            Dim MsgCount As Integer = CInt(reg.Match(response).Groups("MsgCount").Value)
            m_LastCount = MsgCount
            m_lastSize = CLng(reg.Match(response).Groups("MsgSize").Value)
            ServerSettings.LastRefreshed = Now
            RaiseEvent ThreadMessage(Threading.Thread.CurrentThread.Name, "_TOTAL", MsgCount.ToString)
            If MsgCount > 0 Then
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the whole LIST reply line, such as "+OK 1 1205", which clsHeaderArray.getSize parses
    ''' later; after three negative or empty replies it returns an empty string.
    ''' </summary>
    Private Function GetMailSize(ByVal MailNumber As Integer, ByVal POP3 As Pop3Util) As String
        Dim iCounter As Int16 = 1
        While iCounter <= 3 'wiederhole dreimal, falls keine Daten
            Dim response As String = POP3.SendCommand(String.Format(ListCmd, MailNumber))
            If IsPositive(response) Then
                Return response
            End If
            iCounter += 1
        End While
        Return String.Empty
    End Function

    Private Function GetMailHeader(ByVal MailNumber As Integer, ByVal POP3 As Pop3Util) As String
        Dim iCounter As Int16 = 1
        While iCounter <= 3 'wiederhole dreimal, falls keine Daten
            ' TOP with 0 body lines returns only the header, and multiLine mode stops reading at
            ' the blank line that ends it; the result still starts with the "+OK" status line.
            Dim response As String = POP3.SendCommand(String.Format(TopCmd, MailNumber, 0), True, False)
            If IsPositive(response) Then
                Return response
            End If
            iCounter += 1
        End While
        Return String.Empty
    End Function

    ''' <summary>
    ''' Opens a fresh connection and returns the RETR reply up to the line holding the single ".",
    ''' status line included. STAT runs first and also updates m_LastCount. A failed connect or
    ''' login, or an empty mailbox, moves straight on to the next attempt without a pause. Once RETR
    ''' has been sent there is no retry, and a negative reply gives Nothing.
    ''' </summary>
    Public Function getCompleteMail(ByVal MailNumber As Integer) As String
        Dim pop3 As Pop3Util
        For i As Integer = 1 To ServerSettings.ConnectTry
            pop3 = Connect()
            If pop3 IsNot Nothing Then
                If LogIn(pop3) Then
                    If ExistMailsOnServer(pop3) Then
                        Dim response As String = pop3.SendCommand(String.Format(RetCmd, MailNumber), True, True)
                        pop3.SendCommand(QuitCmd)
                        If IsPositive(response) Then
                            Return response
                        End If
                        Exit For
                    End If
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Called with the current thread name when ConnectAndRefresh or DeleteMarkMails has finished.
    ''' </summary>
    Public Delegate Sub CallBack(ByVal strThreadName As String)
End Class

''' <summary>
''' Holds the raw LIST reply (Size) and TOP reply (Header) of one message number on one account
''' until they are turned into a clsEMail.
''' </summary>
Public Class clsHeaderArray
    Public Kontoname As String
    Public MailNumber As Integer   'MailNummer
    Public Size As String       'MailSize
    Public Header As String      'MailHeader
    Public Sub New(ByVal iMailNummer As Integer, ByVal sKonto As String)
        MailNumber = iMailNummer
        Kontoname = sKonto
    End Sub
    ''' <summary>
    ''' Reads the byte count from a LIST reply: "+OK 1 1205" gives 1205. The pattern allows only one
    ''' whitespace character between parts, and no match returns 0.
    ''' </summary>
    Public Function getSize() As Long
        Dim result As Long = Nothing
        Dim pattern As String = "\+OK\s\d+\s(?<Byte>\d+)"
        Dim options As RegexOptions = RegexOptions.ExplicitCapture
        Dim Re As New Regex(pattern, options)

        Dim regMatch As Match = Re.Match(Size)
        If regMatch.Success Then
            result = CLng(regMatch.Groups("Byte").Value)
        End If
        Return result
    End Function
    ''' <summary>
    ''' Builds a clsEMail from the TOP reply; an empty Header returns a blank clsEMail. Body gets
    ''' the raw text after the "+OK" status line, while the header fields are looked up in a copy
    ''' with encoded words decoded. A field that is not found is set to "»» FEHLT ««", except the
    ''' message ID, which becomes empty.
    ''' </summary>
    Public Function getHeader(ByVal sKonto As String) As clsEMail
        Dim HD As New clsEMail(sKonto)
        If Header.Equals(String.Empty) Then Return HD

        ' Starting at the first newline drops the status line; TrimStart then removes the CR and
        ' LF still left in front.
        HD.Body = Header.Substring(Header.IndexOf(System.Environment.NewLine))
        HD.Body = HD.Body.TrimStart(System.Environment.NewLine.ToCharArray)

        Dim myText As String
        Dim RE As Regex
        Dim regMatch As Match
        myText = decodiereText(Header)

        RE = New Regex("Message\-(Id|ID)\:\s*(?<MessageID>.*)$", RegexOptions.IgnoreCase _
                           Or RegexOptions.Multiline _
                           Or RegexOptions.ExplicitCapture)
        regMatch = RE.Match(myText)
        If regMatch.Success Then
            HD.ID = regMatch.Groups("MessageID").Value.TrimEnd(vbCr)
        Else
            HD.ID = ""
        End If

        ' The pattern is not anchored to a line start, so the first line containing "From:"
        ' anywhere supplies the sender, and the rest of that line is taken.
        RE = New Regex("From:\s*(?<From>.*)$", RegexOptions.IgnoreCase _
            Or RegexOptions.Multiline _
            Or RegexOptions.ExplicitCapture)
        regMatch = RE.Match(myText)
        If regMatch.Success Then
            HD.From = regMatch.Groups("From").Value.TrimEnd(vbCr)
        Else
            RE = New Regex("(From|from):\s*(?<From>.*)$", RegexOptions.IgnoreCase _
              Or RegexOptions.Multiline _
              Or RegexOptions.ExplicitCapture)
            regMatch = RE.Match(myText)
            If regMatch.Success Then
                HD.From = regMatch.Groups("From").Value.TrimEnd(vbCr)
            Else
                ' Return-Path is the last fallback, wrapped in »» and «« so it can be told apart
                ' from a real From line.
                RE = New Regex("Return-Path:\s*(?<From>.*)$", RegexOptions.IgnoreCase _
                               Or RegexOptions.Multiline _
                               Or RegexOptions.ExplicitCapture)
                regMatch = RE.Match(myText)
                If regMatch.Success Then
                    HD.From = "»»" & regMatch.Groups("From").Value.TrimEnd(vbCr) & "««"
                Else
                    HD.From = "»» FEHLT ««"
                End If
            End If
        End If

        RE = New Regex("^To:*(?<To>.*)$", RegexOptions.IgnoreCase _
           Or RegexOptions.Multiline _
           Or RegexOptions.ExplicitCapture)
        regMatch = RE.Match(myText)
        If regMatch.Success Then
            HD.MailTo = regMatch.Groups("To").Value.TrimEnd(vbCr)
        Else
            RE = New Regex("^(To|to|TO|tO):\s*(?<To>.*)$", RegexOptions.IgnoreCase _
              Or RegexOptions.Multiline _
              Or RegexOptions.ExplicitCapture)
            regMatch = RE.Match(myText)
            If regMatch.Success Then
                HD.MailTo = regMatch.Groups("To").Value.TrimEnd(vbCr)
            Else
                HD.MailTo = "»» FEHLT ««"
            End If
        End If

        ' Takes the Subject line together with folded continuation lines that start with
        ' whitespace. Each newline plus one whitespace character is then removed, followed by any
        ' CR or LF left over. Example: "Subject: Hi" CRLF "  there" is captured as " Hi" CR LF "
        ' there" and ends as " Hi there".
        RE = New Regex("Subject:(?<Subject>.*(\n\s.*)*)", RegexOptions.IgnoreCase _
          Or RegexOptions.Multiline _
          Or RegexOptions.ExplicitCapture)
        regMatch = RE.Match(myText)
        If regMatch.Success Then
            HD.Subject = regMatch.Groups("Subject").Value.TrimEnd(vbCr)
            HD.Subject = Regex.Replace(HD.Subject, "\n\s", String.Empty, RegexOptions.IgnoreCase Or RegexOptions.Multiline Or RegexOptions.ExplicitCapture)
            HD.Subject = HD.Subject.Replace(vbCr, String.Empty)
            HD.Subject = HD.Subject.Replace(vbLf, String.Empty)
        Else
            HD.Subject = "»» FEHLT ««"
        End If

        ' The lazy match up to the first ";" or newline keeps only the media type: "Content-Type:
        ' text/plain; charset=utf-8" gives "text/plain". Without a ";", the CR before the newline
        ' is captured too and removed by TrimEnd.
        RE = New Regex("Content-Type:\s*(?<Content>.*?)(;|\n)", RegexOptions.IgnoreCase _
          Or RegexOptions.Multiline _
          Or RegexOptions.ExplicitCapture)
        regMatch = RE.Match(myText)
        If regMatch.Success Then
            HD.BodyContentType = regMatch.Groups("Content").Value.TrimEnd(vbCr)
        Else
            HD.BodyContentType = "»» FEHLT ««"
        End If
        Return HD
    End Function

    ''' <summary>
    ''' Replaces MIME encoded words such as =?charset?Q?...?= or =?charset?B?...?= with the text
    ''' clsDecoder produces. After each replacement it searches again from the start until no match
    ''' is left.
    ''' </summary>
    Private Function decodiereText(ByVal sTemp As String) As String
        Dim text As String = sTemp
        Dim RE As New Regex("(=\?.+\?[Q|B]\?.+\?=)", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
        While True
            Dim regMatch As Match = RE.Match(text)
            If Not regMatch.Success Then Exit While
            Dim oMatch As New clsDecoder(regMatch.Groups(1).Value)
            Dim myText As String = oMatch.decodierterText
            text = text.Remove(regMatch.Index, regMatch.Length)
            text = text.Insert(regMatch.Index, myText)
        End While
        Return text
    End Function

End Class

''' <summary>
''' Typed list over CollectionBase: Add returns the new index, and the indexer casts stored items
''' back to clsHeaderArray.
''' </summary>
Public Class colHeaderArrayList
    Inherits System.Collections.CollectionBase

    Public Function Add(ByVal Value As clsHeaderArray) As Integer
        Return List.Add(Value)
    End Function

    Default Public Property Item(ByVal index As Integer) As clsHeaderArray
        Get
            Return CType(List(index), clsHeaderArray)
        End Get
        Set(ByVal Value As clsHeaderArray)
            List(index) = Value
        End Set
    End Property
End Class
