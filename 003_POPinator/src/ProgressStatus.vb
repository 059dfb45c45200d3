''' <summary>
''' Progress bar of the mail window's status bar: -1 shows a running check without a percentage,
''' 0 hides the bar, any other value is the percentage done.
''' </summary>
Public Class ProgressStatus
    Inherits ProgressBar

    Private m_Progress As Single

    Public Sub New()
        Visible = False
    End Sub

    Public Property progress() As Single
        Get
            Return m_Progress
        End Get
        Set(ByVal Value As Single)
            m_Progress = Value
            If Value = 0 Then
                Visible = False
            ElseIf Value < 0 Then
                Style = ProgressBarStyle.Marquee
                Visible = True
            Else
                Style = ProgressBarStyle.Blocks
                Me.Value = CInt(Math.Min(Value, 100))
                Visible = True
            End If
        End Set
    End Property

End Class
