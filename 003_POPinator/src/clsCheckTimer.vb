' Counts 30-second ticks toward the next mail check; when the count reaches its limit, the timer
' stops itself and calls Servers.CheckKonto. The limit is AppSetting.CheckInterval times two, so
' that setting is counted in minutes. Ticks and updateStatus raise TimerCheckMessage with the text
' from ToString. After a check the timer stays stopped until Start or ReStart runs.
Imports System.Timers
Imports MainLibrary.AppSettings
Imports POPinator.myEnums

Public Class clsCheckTimer

  Public Event TimerCheckMessage(ByVal Time2Start As String)
  Protected WithEvents _Timer As System.Timers.Timer
  Private m_Status As TimerStatus
  Private _CurInterval As Integer
  ''' <summary>
  ''' Ten ticks, or five minutes, until updateStatus, ReStart or a check reads the setting.
  ''' </summary>
  Private _EndInterval As Integer = 10

  Public Sub New()
    _Timer = New System.Timers.Timer
    _Timer.AutoReset = True
    _Timer.Interval = 30 * 1000
    If AppSetting.CheckEnabled Then
      _Timer.Start()
      Timerstatus = myEnums.TimerStatus.running
    Else
      Timerstatus = myEnums.TimerStatus.deaktiv
    End If
  End Sub

  Public Property Timerstatus() As TimerStatus
    Get
      Return m_Status
    End Get
    Private Set(ByVal Value As TimerStatus)
      m_Status = Value
    End Set
  End Property

  Public Overrides Function ToString() As String
    Select Case m_Status
      Case myEnums.TimerStatus.deaktiv
        Return "Timer deaktiviert"
      Case myEnums.TimerStatus.checked
        Return "Kontoabfrage gestartet"
      Case myEnums.TimerStatus.stopped
        Return "Timer wartet"
      Case myEnums.TimerStatus.running
        ' With CheckInterval 5 the limit is 10; after 3 ticks, (10 - 3) / 2 * 60 = 210 seconds,
        ' shown as 00:03:30.
        Dim Timespan As New TimeSpan(0, 0, Convert.ToInt32(((_EndInterval - _CurInterval) / 2) * 60))
        Return "Zeit bis zum eMailcheck: " & Timespan.ToString
    End Select
  End Function


  Public Sub updateStatus()
    _Timer.Stop()
    ' _CurInterval is kept, so a limit lowered to or below the current count fires the check on
    ' the next tick.
    _EndInterval = AppSetting.CheckInterval * 2
    Start()
    RaiseEvent TimerCheckMessage(Me.ToString)
  End Sub

  Public Sub Start()
    If AppSetting.CheckEnabled Then
      _Timer.Start()
      Timerstatus = myEnums.TimerStatus.running
    Else
      Timerstatus = myEnums.TimerStatus.deaktiv
    End If
  End Sub

  Public Sub ReStart()
    _Timer.Stop()
    _CurInterval = 0
    _EndInterval = AppSetting.CheckInterval * 2
    Start()
  End Sub

  Public Sub Wait()
    _Timer.Stop()
    Timerstatus = myEnums.TimerStatus.stopped
  End Sub

  Private Sub _Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles _Timer.Elapsed
    ' The handler passes a call to itself to InvokeOnUIThread and leaves when that returns True,
    ' so counting runs only in the call where it returns False.
    If InvokeOnUIThread(Sub() _Timer_Elapsed(sender, e)) Then Exit Sub
    _CurInterval += 1
    If _CurInterval >= _EndInterval Then
      Timerstatus = myEnums.TimerStatus.checked
      _CurInterval = 0
      StartCheck()
    Else
      Timerstatus = myEnums.TimerStatus.running
    End If
    RaiseEvent TimerCheckMessage(Me.ToString)
  End Sub

  Private Sub StartCheck()
    _Timer.Stop()
    _EndInterval = AppSetting.CheckInterval * 2
    If AppSetting.CheckEnabled Then
      Servers.CheckKonto()
    End If
  End Sub

End Class
