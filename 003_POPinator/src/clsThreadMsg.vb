' Tracks the status of the background jobs started per account, keyed by a job name. StartThread
' finds or creates the status entry, resets its mail counters, updates the started and running
' counts, and starts a polling timer. EndThread lowers the running count, marks the entry finished
' and tells the mail form when it is visible. A job's entry is created by StartThread, so
' EndThread must follow a StartThread for the same name. The timer fires every 500 ms and, once no
' job is running, stops and raises ThreadsEnd.
Imports System.Threading
Imports System.Timers

''' <summary>
''' Status of one job; AnzMail and CurMail are the total and current mail counts that feed
''' GetPercent.
''' </summary>
Public Class clsThreadMsg
    Public Name, Message As String
    Public isRunning As Boolean
    Public lastRun As Date = Nothing
    Public AnzMail, CurMail As Integer
End Class

Public Class colThreadMsg
    Inherits System.Collections.CollectionBase

    Public Event ThreadsEnd()
    Private WithEvents myTimer As Timers.Timer
    Public Event ThreadsStart()

    ''' <summary>
    ''' StartedThreads counts the jobs started since the collection was last idle, and
    ''' RunningThreads counts those not yet ended.
    ''' </summary>
    Public StartedThreads, RunningThreads As Integer

    Public Sub New()
        MyBase.New()

        ' AutoReset keeps the timer firing every 500 ms until myTimer_Elapsed stops it.
        myTimer = New Timers.Timer(500)
        myTimer.AutoReset = True

    End Sub

    Default Public Overloads Property Item(ByVal Name As String) As clsThreadMsg
        Get
            Return CType(Me.Find(Name), clsThreadMsg)
        End Get
        Set(ByVal Value As clsThreadMsg)
            MyBase.List.Item(MyBase.List.IndexOf(CType(Value, clsThreadMsg))) = Value
        End Set
    End Property

    Public Overloads Function Add(ByVal value As clsThreadMsg) As Integer
        Return MyBase.List.Add(value)
    End Function

    Public Overloads Sub Remove(ByVal value As clsThreadMsg)
        ' Any exception from the underlying list is swallowed, so a failed removal leaves no
        ' trace.
        Try
            MyBase.List.Remove(value)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A linear scan by exact Name; when nothing matches, the function ends without a Return and
    ''' yields Nothing.
    ''' </summary>
    Public Function Find(ByVal Name As String) As clsThreadMsg
        Dim X As clsThreadMsg
        For Each X In MyBase.List
            If X.Name = Name Then
                Return X
            End If
        Next
    End Function

    Public ReadOnly Property StatusMessage() As String
        Get
            If Me.RunningThreads > 0 Then
                ' With 5 started and 2 running, this reads "5 … gestartet / 2 … laufen / 3 …
                ' beendet".
                Return String.Format("{0} Abfragen gestartet / {1} Abfragen laufen / {2} Abfragen beendet", Me.StartedThreads, Me.RunningThreads, Me.StartedThreads - Me.RunningThreads)
            Else
                Return "Fertig ..."
            End If
        End Get
    End Property

    Public Sub StartThread(ByVal ThreadName As String)
        Dim tmpThreadMsg As clsThreadMsg
        tmpThreadMsg = Me.FindOrAdd(ThreadName)
        tmpThreadMsg.isRunning = True
        tmpThreadMsg.lastRun = Now
        tmpThreadMsg.CurMail = 0
        tmpThreadMsg.AnzMail = 0

        ' Calling Start on a timer that is already running has no further effect.
        myTimer.Start()
        ' The first job after an idle period resets the started count to 1 and raises
        ' ThreadsStart, so the counts always describe the current batch.
        If Me.RunningThreads = 0 Then
            Me.StartedThreads = 1
            RaiseEvent ThreadsStart()
        Else
            Me.StartedThreads += 1
        End If
        Me.RunningThreads += 1
    End Sub

    Public Sub EndThread(ByVal ThreadName As String)
        Me.RunningThreads -= 1

        ' Me(ThreadName) returns Nothing for a name that StartThread never registered, and the
        ' With block would then fail.
        With Me(ThreadName)
            .isRunning = False
            .lastRun = Now
        End With

        'Abfrage für Fremdanwendung
        If Not Main.myFrmMail Is Nothing Then
            If Main.myFrmMail.Visible = True Then
                Main.myFrmMail.showThreadMsg(ThreadName)
            End If
        End If
    End Sub

    Private Function FindOrAdd(ByVal ThreadName As String) As clsThreadMsg
        Dim tmpMsg As clsThreadMsg
        tmpMsg = Me.Find(ThreadName)
        If tmpMsg Is Nothing Then
            Dim NewIndex As Integer = Me.Add(New clsThreadMsg)
            tmpMsg = CType(Me.List(NewIndex), clsThreadMsg)
            tmpMsg.Name = ThreadName
        End If
        Return tmpMsg
    End Function

    Private Sub myTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles myTimer.Elapsed
        ' ThreadsEnd is raised on the timer's thread, up to about 500 ms after the last EndThread.
        If Me.RunningThreads < 1 Then
            myTimer.Stop()
            RaiseEvent ThreadsEnd()
        End If
    End Sub

    Public ReadOnly Property GetPercent() As Integer
        Get
            Dim tmpProz As Integer
            Dim m_lngEinheitAnz As Integer
            Dim m_lngEinheitCur As Integer

            Dim tmpThreadMsg As clsThreadMsg
            ' Entries are never removed, so finished jobs keep adding their last counts to the
            ' totals.
            For Each tmpThreadMsg In MyBase.List
                m_lngEinheitAnz += tmpThreadMsg.AnzMail
                m_lngEinheitCur += tmpThreadMsg.CurMail

                If m_lngEinheitAnz > 0 Then
                    ' The percentage is recomputed from the running totals on every pass, so the
                    ' last pass covers every entry. For (10 total, 4 current) and (10, 1), the
                    ' result is 5/20*100 = 25.
                    tmpProz = Convert.ToInt32(((m_lngEinheitCur / m_lngEinheitAnz) * 100))
                Else
                    tmpProz = 0
                End If

            Next

            Return tmpProz
        End Get
    End Property

End Class
