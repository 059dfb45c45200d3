''' <summary>
''' The new-mail pop-up: a skinned window that slides in above the taskbar, stays for a while and
''' slides out again. A click on its text raises TextClick; the close button hides it.
''' </summary>
Public Class TaskBarNotifier
    Inherits Form

    ''' <summary>
    ''' Raised only from OnMouseUp, when text clicks are enabled and the click did not land on the
    ''' close button.
    ''' </summary>
    Public Event TextClick(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Milliseconds between slide steps. It is also the divisor that turns TimeToShow and
    ''' TimeToHide into pixels per step.
    ''' </summary>
    Private Const StepInterval As Integer = 10

    ''' <summary>
    ''' Drives m_Timer_Tick. It goes Hidden, then Appearing, then Visible, then Disappearing, then
    ''' Hidden again; Disappearing can go back to Appearing.
    ''' </summary>
    Private m_State As VALBEVEXTaskbarEnums.TaskbarStates = VALBEVEXTaskbarEnums.TaskbarStates.Hidden
    Private m_Title As String = String.Empty
    Private m_Text As String = String.Empty
    Private m_CloseBitmap As Bitmap
    Private m_ClosePosition As Point
    Private m_TimeToStay As Integer
    ''' <summary>
    ''' Pixels moved per tick while sliding in or out, worked out in Show from the window height.
    ''' </summary>
    Private m_ShowStep As Integer
    Private m_HideStep As Integer
    Private m_MouseOver As Boolean
    Private m_MouseOverText As Boolean
    ''' <summary>
    ''' A Windows Forms timer, so Tick runs on the window thread and may move the form directly.
    ''' </summary>
    Private WithEvents m_Timer As New Timer

    ''' <summary>
    ''' In client coordinates. Left empty, it contains no point, so clicks and the hover underline
    ''' never happen there.
    ''' </summary>
    Public Property TitleRectangle As Rectangle
    Public Property TextRectangle As Rectangle
    Public Property CloseButtonClickEnabled As Boolean = True
    Public Property TitleClickEnabled As Boolean
    Public Property TextClickEnabled As Boolean = True
    Public Property DrawTextFocusRect As Boolean
    Public Property KeepVisibleOnMouseOver As Boolean = True
    Public Property ReShowOnMouseOver As Boolean

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        TopMost = True
        StartPosition = FormStartPosition.Manual
        ' Painting everything in OnPaint into a double buffer keeps the window from flickering
        ' while it moves.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
    End Sub

    ''' <summary>
    ''' The skin sets the size of the window; the transparency colour is left out of it.
    ''' </summary>
    Public Sub SetBackgroundBitmap(ByVal Image As Image, ByVal TransparencyColor As Color)
        If Image Is Nothing Then Return
        BackgroundImage = Image
        ' The window takes the exact size of the skin, so the skin must be set before Show works
        ' out its steps from Height.
        ClientSize = Image.Size
        TransparencyKey = TransparencyColor
    End Sub

    Public Sub SetCloseBitmap(ByVal Image As Image, ByVal TransparencyColor As Color, ByVal Position As Point)
        If Image Is Nothing Then Return
        ' Copying first means MakeTransparent changes only this bitmap, not the image the caller
        ' passed in.
        m_CloseBitmap = New Bitmap(Image)
        m_CloseBitmap.MakeTransparent(TransparencyColor)
        m_ClosePosition = Position
    End Sub

    Private ReadOnly Property CloseRectangle() As Rectangle
        Get
            ' Without a close bitmap the empty rectangle contains no point, so close clicks and
            ' the hand cursor are off.
            If m_CloseBitmap Is Nothing Then Return Rectangle.Empty
            Return New Rectangle(m_ClosePosition, m_CloseBitmap.Size)
        End Get
    End Property

    ''' <summary>
    ''' Slides the window in over TimeToShow ms, keeps it TimeToStay ms and slides it out over
    ''' TimeToHide ms.
    ''' </summary>
    Public Overloads Sub Show(ByVal Title As String, ByVal Text As String, ByVal TimeToShow As Integer, ByVal TimeToStay As Integer, ByVal TimeToHide As Integer)
        m_Title = Title
        m_Text = Text
        m_TimeToStay = TimeToStay
        ' Pixels per tick. For example, Height 120 and TimeToShow 500 give 120*10\500 = 2. A time
        ' under 10 ms counts as 10, which moves the whole height in one tick. Max(1, …) stops a
        ' step of 0: Height 100 and 2000 ms would give 0.
        m_ShowStep = Math.Max(1, Height * StepInterval \ Math.Max(TimeToShow, StepInterval))
        m_HideStep = Math.Max(1, Height * StepInterval \ Math.Max(TimeToHide, StepInterval))
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Only a hidden window starts just below the work area. A window that is still showing
        ' slides on from where it is now.
        If m_State = VALBEVEXTaskbarEnums.TaskbarStates.Hidden Then
            Location = New Point(area.Right - Width - 1, area.Bottom - 1)
        End If
        m_State = VALBEVEXTaskbarEnums.TaskbarStates.Appearing
        m_Timer.Interval = StepInterval
        m_Timer.Start()
        MyBase.Show()
        Invalidate()
    End Sub

    Private Sub m_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Timer.Tick
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Select Case m_State
            Case VALBEVEXTaskbarEnums.TaskbarStates.Appearing
                ' Moves up until the window's bottom edge meets the bottom of the work area, then
                ' snaps exactly there.
                If Top - m_ShowStep > area.Bottom - Height Then
                    Top -= m_ShowStep
                Else
                    Top = area.Bottom - Height
                    m_State = VALBEVEXTaskbarEnums.TaskbarStates.Visible
                    ' The Visible tick waits out the stay time. Max keeps the interval above zero,
                    ' which a Timer requires.
                    m_Timer.Interval = Math.Max(1, m_TimeToStay)
                End If
            Case VALBEVEXTaskbarEnums.TaskbarStates.Visible
                ' While the mouse is over the window, the tick returns and checks again after
                ' another stay interval.
                If KeepVisibleOnMouseOver AndAlso m_MouseOver Then Return
                m_State = VALBEVEXTaskbarEnums.TaskbarStates.Disappearing
                m_Timer.Interval = StepInterval
            Case VALBEVEXTaskbarEnums.TaskbarStates.Disappearing
                If ReShowOnMouseOver AndAlso m_MouseOver Then
                    ' The interval is already StepInterval here, so the window slides straight
                    ' back up.
                    m_State = VALBEVEXTaskbarEnums.TaskbarStates.Appearing
                ElseIf Top + m_HideStep < area.Bottom Then
                    Top += m_HideStep
                Else
                    HidePopup()
                End If
        End Select
    End Sub

    Private Sub HidePopup()
        ' Stopping the timer and marking the window Hidden makes the next Show start again from
        ' below the screen.
        m_Timer.Stop()
        m_State = VALBEVEXTaskbarEnums.TaskbarStates.Hidden
        Hide()
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        MyBase.OnMouseEnter(e)
        m_MouseOver = True
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        m_MouseOver = False
        ' Leaving the window also clears the text hover, so the repaint removes the underline.
        m_MouseOverText = False
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        m_MouseOver = True
        Dim overText As Boolean = TextClickEnabled AndAlso TextRectangle.Contains(e.Location)
        Cursor = If(overText OrElse (CloseButtonClickEnabled AndAlso CloseRectangle.Contains(e.Location)), Cursors.Hand, Cursors.Default)
        ' It repaints only when the hover state over the text changes, not on every mouse move.
        If overText <> m_MouseOverText Then
            m_MouseOverText = overText
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' The close button is tested first, so it wins where it overlaps TextRectangle.
        If CloseButtonClickEnabled AndAlso CloseRectangle.Contains(e.Location) Then
            HidePopup()
        ElseIf TextClickEnabled AndAlso TextRectangle.Contains(e.Location) Then
            RaiseEvent TextClick(Me, EventArgs.Empty)
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        If m_CloseBitmap IsNot Nothing Then g.DrawImage(m_CloseBitmap, m_ClosePosition)
        ' Both fonts are created on each paint and disposed by the Using block. The text is
        ' underlined while hovered.
        Using titleFont As New Font("Tahoma", 8.25!, FontStyle.Bold), textFont As New Font("Tahoma", 8.25!, If(m_MouseOverText, FontStyle.Underline, FontStyle.Regular))
            g.DrawString(m_Title, titleFont, Brushes.Black, TitleRectangle)
            g.DrawString(m_Text, textFont, If(m_MouseOverText, Brushes.Blue, Brushes.Black), TextRectangle)
        End Using
        ' The focus rectangle is drawn last, so it lies on top of the text.
        If DrawTextFocusRect AndAlso m_MouseOverText Then ControlPaint.DrawFocusRectangle(g, TextRectangle)
    End Sub

End Class
