' Holds the live POP3 account objects and starts their background work. CheckKonto starts one
' low-priority thread per enabled account to run ConnectAndRefresh and registers the job in
' Main.myThreadMsg under the account's KontoID. A disabled account is recorded as a job that
' starts and ends at once, with an "OFF" message. startEmailDelete holds Main.TimerCheck with
' Wait, starts DeleteMarkMails threads for accounts that have mails marked for deletion, and then
' calls Start on it again. The remaining members add up counts and sizes over all accounts.
Imports System.ComponentModel
Imports System.Threading

Public Class colPOP3ServerList
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' Default text until a message is stored.
    ''' </summary>
    Private m_lastMessage As String = "keine"
    ''' <summary>
    ''' Stays at MinValue until the first full CheckKonto.
    ''' </summary>
    Private m_lastDate As DateTime = DateTime.MinValue


    Public Sub CheckKonto()
        Dim X As POPinator.clsPOP3Server
        ' Threads are only started here, not awaited, so LastRefreshed records when the checks
        ' began, not when they finished.
        For Each x In MyBase.List
            CheckKonto(x)
        Next
        Me.LastRefreshed = Now
        Main.ServerSettings.ServersLastRefreshed = Me.LastRefreshed
    End Sub

    Public Sub CheckKonto(ByVal SRV As clsPOP3Server)
        ' Enabled needs the account to be both switched on and tested.
        If SRV.ServerSettings.Enabled = True Then
            Dim oldIcon As Icon = Main.ni.Icon
            Main.ni.Icon = New Icon(GetType(Main), "ei0021-16.ico")
            ' The new icon is in place before the old one is disposed.
            If oldIcon IsNot Nothing Then oldIcon.Dispose()

            ' The thread name is the KontoID, the same key under which myThreadMsg tracks this
            ' job.
            Dim TempThread As Thread = New Thread(AddressOf SRV.ConnectAndRefresh)
            TempThread.Name = SRV.ServerSettings.KontoID
            ' The job is registered before the thread starts, so its status entry exists from the
            ' start.
            Main.myThreadMsg.StartThread(TempThread.Name)
            ' As a background thread it does not keep the process alive when the application
            ' exits.
            TempThread.IsBackground = True
            TempThread.Priority = ThreadPriority.Lowest
            TempThread.Start()
        Else
            ' A disabled account still passes through start and end, so the counts and its status
            ' message are updated like those of any other account.
            Main.myThreadMsg.StartThread(SRV.ServerSettings.KontoID)
            Main.ThreadMessage(SRV.ServerSettings.KontoID, "OFF", "Konto ist deaktiviert")
            Main.myThreadMsg.EndThread(SRV.ServerSettings.KontoID)
        End If
    End Sub

    ''' <summary>
    ''' Searches Main.Servers, not this list's own items, and checks only the first account with
    ''' that name. If no account matches, every account is checked.
    ''' </summary>
    Public Sub CheckKonto(ByVal Servername As String)
        Dim Ser As clsPOP3Server
        For Each Ser In Main.Servers
            If Ser.ServerSettings.ServerName = Servername Then
                CheckKonto(Ser)
                Exit Sub
            End If
        Next
        CheckKonto()
    End Sub

    Public Sub startEmailDelete()
        ' TimerCheck is held with Wait for the whole loop and resumed with Start only after every
        ' deletion thread has been started.
        Main.TimerCheck.Wait()
        Dim X As clsPOP3Server
        For Each X In MyBase.List
            If X.ServerSettings.Enabled = True And Not X.Messages Is Nothing Then
                If X.Messages.CountMark2Del > 0 Then
                    startEmailDelete(X)
                End If
            End If
        Next
        Main.TimerCheck.Start()
    End Sub

    Public Sub startEmailDelete(ByVal SRV As clsPOP3Server)
        ' AndAlso binds more loosely than And, so this reads as (Enabled And Messages set) AndAlso
        ' count > 0, and CountMark2Del is read only when Messages exists.
        If SRV.ServerSettings.Enabled = True And Not SRV.Messages Is Nothing AndAlso SRV.Messages.CountMark2Del > 0 Then
            Dim TempThread As Thread = New Thread(AddressOf SRV.DeleteMarkMails)
            TempThread.Name = SRV.ServerSettings.KontoID
            TempThread.IsBackground = True
            TempThread.Priority = ThreadPriority.Normal
            TempThread.Start()
            ' Unlike CheckKonto, the job is registered after its thread has started.
            Main.myThreadMsg.StartThread(TempThread.Name)
        Else
            ' With nothing to delete, the account's last count and last message are sent through
            ' Main.ThreadMessage.
            Main.ThreadMessage(SRV.ServerSettings.KontoID, SRV.LastCount.ToString, SRV.LetzteMeldung)
        End If
    End Sub

    Public Sub startEmailDelete(ByVal ServerName As String)
        Main.TimerCheck.Wait()
        Dim X As clsPOP3Server
        For Each X In MyBase.List
            ' Stops at the first account with that name, whether or not a deletion was started for
            ' it.
            If ServerName = X.ServerSettings.ServerName Then
                If X.ServerSettings.Enabled = True And Not X.Messages Is Nothing AndAlso X.Messages.CountMark2Del > 0 Then
                    startEmailDelete(X)
                End If
                Exit For
            End If
        Next
        Main.TimerCheck.Start()
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal value As colPOP3ServerList)
        MyBase.New()
        Me.AddRange(value)
    End Sub

    Public Sub New(ByVal value As clsPOP3Server())
        MyBase.New()
        Me.AddRange(value)
    End Sub

    Default Public Overloads Property Item(ByVal index As Integer) As clsPOP3Server
        Get
            Return CType(MyBase.List.Item(index), clsPOP3Server)
        End Get
        Set(ByVal Value As clsPOP3Server)
            MyBase.List.Item(index) = Value
        End Set
    End Property

    Public Overloads Function Add(ByVal value As clsPOP3Server) As Integer
        Return MyBase.List.Add(value)
    End Function

    Public Sub AddRange(ByVal value As clsPOP3Server())
        Dim i As Integer
        For i = 0 To value.Length - 1
            Me.Add(value(i))
        Next i
    End Sub

    Public Sub AddRange(ByVal value As colPOP3ServerList)
        Dim i As Integer
        For i = 0 To value.Count - 1
            Me.Add(value.Item(i))
        Next i
    End Sub

    Public Overloads Function Contains(ByVal value As clsPOP3Server) As Boolean
        Return MyBase.List.Contains(value)
    End Function

    ''' <summary>
    ''' A linear scan by KontoID that yields Nothing when no account matches.
    ''' </summary>
    Public Function Find(ByVal KontoID As String) As clsPOP3Server
        Dim X As clsPOP3Server
        For Each X In MyBase.List
            If X.ServerSettings.KontoID = KontoID Then
                Return X
            End If
        Next
    End Function

    Public Sub CopyTo(ByVal array As clsPOP3Server(), ByVal index As Integer)
        MyBase.List.CopyTo(array, index)
    End Sub

    Public Overloads Function IndexOf(ByVal value As clsPOP3Server) As Integer
        Return MyBase.List.IndexOf(value)
    End Function

    Public Overloads Sub Insert(ByVal index As Integer, ByVal value As clsPOP3Server)
        MyBase.List.Insert(index, value)
    End Sub

    Public Overloads Sub Remove(ByVal value As clsPOP3Server)
        MyBase.List.Remove(value)
    End Sub

    Public ReadOnly Property Mark2Del() As Integer
        Get
            Dim tmpInt As Integer
            Dim X As clsPOP3Server
            For Each X In MyBase.List
                ' Accounts without a message list add nothing.
                If Not X.Messages Is Nothing Then
                    tmpInt += X.Messages.CountMark2Del
                End If
            Next
            Return tmpInt
        End Get
    End Property

    Public ReadOnly Property Mark2Spam() As Integer
        Get
            Dim tmpInt As Integer
            Dim X As clsPOP3Server
            For Each X In MyBase.List
                If Not X.Messages Is Nothing Then
                    tmpInt += X.Messages.CountMark2Spam
                End If
            Next
            Return tmpInt
        End Get
    End Property

    Public Function GetMailsCount() As Integer
        Dim tmpInt As Integer
        Dim X As clsPOP3Server
        For Each X In MyBase.List
            ' Adds up the per-account mail count over all accounts.
            tmpInt += X.GetMailsCount()
        Next
        Return tmpInt
    End Function

    Public Function GetMailsSize() As Long
        Dim tmpInt As Long
        Dim X As clsPOP3Server
        For Each X In MyBase.List
            tmpInt += X.GetMailsSize()
        Next
        Return tmpInt
    End Function

    Public Function GetDelMailsCount() As Integer
        ' The sum is kept as a Long; CInt throws an OverflowException if the total exceeds the
        ' Integer range.
        Dim tmpInt As Long
        Dim X As clsPOP3Server
        For Each X In MyBase.List
            tmpInt += X.ServerSettings.MailsDeletetd
        Next
        Return CInt(tmpInt)
    End Function

    Public Function GetDelMailsSize() As Long
        Dim tmpInt As Long
        Dim X As clsPOP3Server
        For Each X In MyBase.List
            tmpInt += X.ServerSettings.MailsDelSize
        Next
        Return tmpInt
    End Function

    Public Property LastRefreshed() As DateTime
        Get
            Return m_lastDate
        End Get
        Set(ByVal Value As DateTime)
            m_lastDate = Value
        End Set
    End Property

    Public Property lastMessage() As String
        Get
            Return m_lastMessage
        End Get
        Set(ByVal Value As String)
            m_lastMessage = Value
        End Set
    End Property

    Public Sub WriteUnreadMailCount()
        Dim S As clsPOP3Server
        For Each S In MyBase.List
            ' Each account writes its own unread count.
            S.WriteUnreadMailCount()
        Next
    End Sub

End Class
