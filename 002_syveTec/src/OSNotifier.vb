' A Windows Forms control that shows one notification at a time, either fixed at the left or
' scrolling from right to left, with an importance icon beside the text. DisplayMessage or
' DisplayMessages sets the current message and starts the timer. Each tick forces a repaint, and
' in static mode with a list it also moves to the next message. Paint draws the background, border
' and icon on the control and the text on pnlTextArea; in scroll mode it moves the text and
' changes message once the text has left the panel. The mouse handlers pause and resume the timer,
' and a click opens the link.
Option Strict On
Option Explicit On 

<System.Drawing.ToolboxBitmapAttribute(GetType(OSNotifier), "toolbitmap.bmp"), _
System.ComponentModel.DesignerAttribute(GetType(syveTec.NotifyControlDesigner)), _
System.ComponentModel.DefaultProperty("Name"), _
System.ComponentModel.DefaultEvent("MessageChange")> _
Partial Public Class OSNotifier

    ''' <summary>
    ''' Raised from the Click handler after an attempt to start the current message's link, whether
    ''' or not that start succeeded.
    ''' </summary>
    Public Event LinkClicked As LinkClickedEventHandler
    ''' <summary>
    ''' Raised by DisplayMessage, DisplayMessages, static ticks and scroll wraps, but not by
    ''' NextMessage; the argument is Nothing when no unignored message is found.
    ''' </summary>
    Public Event MessageChange As MessageChangeEventHandler

    Public Sub New()
        MyBase.New()

        ' With these styles, all painting, including each scroll step's repaint, happens in the
        ' Paint handler and is double-buffered.
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)

        InitializeComponent()

        ' Each resize repaints the whole control, so the icon square, whose side follows Height,
        ' is redrawn.
        Me.ResizeRedraw = True

    End Sub

#Region "Enumerations"

    ''' <summary>
    ''' osStatic keeps the text at x = 3 and, with a list, changes message every tick;
    ''' osFromRightToLeft moves the text ScrollSize pixels left on each paint. Label and utScroll
    ''' are aliases with the same values.
    ''' </summary>
    Public Enum MessageDisplayTypeConstants
        osStatic
        osFromRightToLeft
        Label = osStatic
        utScroll = osFromRightToLeft
    End Enum

#End Region

#Region "Delegates"
    Delegate Sub LinkClickedEventHandler(ByVal Link As Uri)
    Delegate Sub MessageChangeEventHandler(ByVal Message As OSMessage)

#End Region

#Region "Member Variables"

    ''' <summary>
    ''' The text's x position inside pnlTextArea, in pixels. It starts at the panel's width, so
    ''' scrolling text enters from the right edge.
    ''' </summary>
    Private _CurrentLeftPosition As Double
    ''' <summary>
    ''' True after DisplayMessages and False after DisplayMessage; GetNextMessage returns Nothing
    ''' while it is False.
    ''' </summary>
    Private _DisplayingMultipleMessages As Boolean = False
    ''' <summary>
    ''' Index in _OSMessages of the message last returned by GetNextMessage, or -1 before the first
    ''' one, so the next search begins one past it.
    ''' </summary>
    Private _CurrentMessagePosition As Integer
    Private _OSMessages As OSMessages
    Private _CurrentMessage As OSMessage
    ''' <summary>
    ''' The default icons are loaded from embedded resources. The ShouldSerialize functions compare
    ''' the icon properties to these by reference, so the designer writes an icon only after it has
    ''' been replaced.
    ''' </summary>
    Private _tmpLowIcon As New Icon(GetType(OSNotifier), "XP 83.ico")
    Private _tmpMedIcon As New Icon(GetType(OSNotifier), "xp 91.ico")
    Private _tmpHghIcon As New Icon(GetType(OSNotifier), "XP 81.ico")
    ''' <summary>
    ''' SetStartSettings sets this and StopDisplay clears it; MouseEnter overwrites it with whether
    ''' the timer was running. Ticks do nothing while it is False.
    ''' </summary>
    Private _IsActive As Boolean
    Private _MessageIsLink As Boolean = True
    Private _ForeColor As System.Drawing.Color = MyBase.ForeColor
    Private _BackColor As System.Drawing.Color = MyBase.BackColor
    Private _PauseOnMouseOver As Boolean = False
    Private _ScrollSize As Integer = 1
    Private _ChangeInterval As Integer = 30
    Private _MessageDisplayType As MessageDisplayTypeConstants = MessageDisplayTypeConstants.osStatic
    Private _BorderStyle As System.Windows.Forms.BorderStyle = BorderStyle.None
    Private _LowPriorityIcon As System.Drawing.Icon = _tmpLowIcon
    Private _MediumPriorityIcon As System.Drawing.Icon = _tmpMedIcon
    Private _HighPriorityIcon As System.Drawing.Icon = _tmpHghIcon

#End Region

#Region "Properties"

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property IsActive() As Boolean
        Get
            Return _IsActive
        End Get
    End Property

    ''' <summary>
    ''' Designer serialization calls the ShouldSerialize functions by name; each returns True only
    ''' when its property differs from its default, which here is True.
    ''' </summary>
    Private Function ShouldSerializeMessageIsLink() As Boolean
        Return Not _MessageIsLink
    End Function
    <System.ComponentModel.Description("If true, clicking notify area will navigate to " & _
                                       "the Uri specified in the message, and fire the " _
                                       & "LinkClicked Event")> _
         Public Property MessageIsLink() As Boolean
        Get
            Return _MessageIsLink
        End Get
        Set(ByVal Value As Boolean)
            _MessageIsLink = Value
            If _MessageIsLink Then
                ' Setting False leaves the current cursor unchanged.
                Me.Cursor = Cursors.Hand
            End If
        End Set
    End Property

    Private Function ShouldSerializeForeColor() As Boolean
        Return Not _ForeColor.ToArgb = SystemColors.ControlText.ToArgb
    End Function
    <System.ComponentModel.Description("Forecolor of the control")> _
    Public Overrides Property ForeColor() As System.Drawing.Color
        Get
            Return _ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            _ForeColor = Value
            MyBase.ForeColor = Value
            ' The panel gets the same colour so the text area matches the control; Paint itself
            ' draws the text with _ForeColor.
            pnlTextArea.ForeColor = Value
            Me.Invalidate()
        End Set
    End Property

    Private Function ShouldSerializeBackColor() As Boolean
        Return Not _BackColor.ToArgb = SystemColors.Control.ToArgb
    End Function
    <System.ComponentModel.Description("Backcolor of the control")> _
    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return _BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            _BackColor = Value
            MyBase.BackColor = Value
            pnlTextArea.BackColor = Value
            Me.Invalidate()
        End Set
    End Property

    Private Function ShouldSerializePauseOnMouseOver() As Boolean
        ' Persisted only when True, the non-default value.
        Return PauseOnMouseOver
    End Function
    <System.ComponentModel.Description("When scrolling, determines if the scrolling should pause " & _
    "when the mouse if positioned over the control")> _
    Public Property PauseOnMouseOver() As Boolean
        Get
            Return _PauseOnMouseOver
        End Get
        Set(ByVal Value As Boolean)
            _PauseOnMouseOver = Value
        End Set
    End Property

    Private Function ShouldSerializeScrollSize() As Boolean
        Return Not _ScrollSize = 1
    End Function
    <System.ComponentModel.Description("When scrolling, determines the jump size for scrolling")> _
    Public Property ScrollSize() As Integer
        Get
            Return _ScrollSize
        End Get
        Set(ByVal Value As Integer)
            _ScrollSize = Value
        End Set
    End Property

    Private Function ShouldSerializeChangeInterval() As Boolean
        Return Not _ChangeInterval = 30
    End Function
    <System.ComponentModel.Description("When scrolling, determines the interval for scrolling")> _
    Public Property ChangeInterval() As Integer
        Get
            Return _ChangeInterval
        End Get
        Set(ByVal Value As Integer)
            ' Because the timer is started after the interval changes, setting this leaves the
            ' timer running even after StopDisplay; ticks then do nothing until _IsActive is True
            ' again.
            tmrControl.Stop()
            _ChangeInterval = Value
            tmrControl.Interval = Value
            tmrControl.Start()
        End Set
    End Property

    Private Function ShouldSerializeMessageDisplayType() As Boolean
        Return Not _MessageDisplayType = MessageDisplayTypeConstants.osStatic
    End Function
    <System.ComponentModel.Description("Determines the message display type")> _
    Public Property MessageDisplayType() As MessageDisplayTypeConstants
        Get
            Return _MessageDisplayType
        End Get
        Set(ByVal Value As MessageDisplayTypeConstants)
            _MessageDisplayType = Value
            ' The timer is not started in the designer, where Paint draws only an icon.
            If Not Me.DesignMode Then
                tmrControl.Start()
            End If
            Me.Invalidate()
        End Set
    End Property

    Private Function ShouldSerializeBorderStyle() As Boolean
        Return Not _BorderStyle = BorderStyle.None
    End Function
    <System.ComponentModel.Description("Determines the borderstyle of the notifier")> _
    Public Property BorderStyle() As BorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal Value As BorderStyle)
            _BorderStyle = Value
            Me.Invalidate()
        End Set
    End Property

    Private Function ShouldSerializeLowPriorityIcon() As Boolean
        Return Not _LowPriorityIcon Is _tmpLowIcon
    End Function
    <System.ComponentModel.Description("Sets the low priority Icon")> _
    Public Property LowPriorityIcon() As System.Drawing.Icon
        Get
            Return _LowPriorityIcon
        End Get
        Set(ByVal Value As System.Drawing.Icon)
            _LowPriorityIcon = Value
            Me.Invalidate()
        End Set
    End Property

    Private Function ShouldSerializeMediumPriorityIcon() As Boolean
        Return Not _MediumPriorityIcon Is _tmpMedIcon
    End Function
    <System.ComponentModel.Description("Sets the medium priority Icon")> _
    Public Property MediumPriorityIcon() As System.Drawing.Icon
        Get
            Return _MediumPriorityIcon
        End Get
        Set(ByVal Value As System.Drawing.Icon)
            _MediumPriorityIcon = Value
            Me.Invalidate()
        End Set
    End Property

    Private Function ShouldSerializeHighPriorityIcon() As Boolean
        Return Not _HighPriorityIcon Is _tmpHghIcon
    End Function
    <System.ComponentModel.Description("Sets the high priority Icon")> _
    Public Property HighPriorityIcon() As System.Drawing.Icon
        Get
            Return _HighPriorityIcon
        End Get
        Set(ByVal Value As System.Drawing.Icon)
            _HighPriorityIcon = Value
            Me.Invalidate()
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Private Sub OSNotifier_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        ' Everything is drawn first on an off-screen bitmap the size of the control, which is then
        ' copied to e.Graphics in one call.
        Dim IconImage As Bitmap = New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format24bppRgb)
        Dim g As Graphics = Graphics.FromImage(IconImage)
        Dim BackBrush As New SolidBrush(_BackColor)

        'Create background rectangle
        g.FillRectangle(BackBrush, 0, 0, IconImage.Width, IconImage.Height)

        ' The icon square is inset 3 pixels and its side is Height - 6; for example, a
        ' 30-pixel-high control gets a 24 x 24 square at (3, 3).
        Dim ImportanceRectangle As New Rectangle(3, 3, Me.Height - 6, Me.Height - 6)
        Dim yPosition As Double

        'Add borderstyle
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        Select Case _BorderStyle
            ' Fixed3D draws three nested one-pixel outlines from light to dark, FixedSingle draws
            ' one light outline, and None draws nothing.
            Case System.Windows.Forms.BorderStyle.Fixed3D
                Dim Light As New Pen(SystemColors.ControlLightLight, 1)
                Dim Mid As New Pen(SystemColors.ControlDark, 1)
                Dim Dark As New Pen(SystemColors.ControlDarkDark, 1)
                g.DrawRectangle(Light, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                g.DrawRectangle(Mid, New Rectangle(0, 0, Me.Width, Me.Height))
                g.DrawRectangle(Dark, New Rectangle(1, 1, Me.Width - 2, Me.Height - 2))
                Light.Dispose()
                Mid.Dispose()
                Dark.Dispose()

            Case System.Windows.Forms.BorderStyle.FixedSingle
                Dim Light As New Pen(SystemColors.ControlLightLight, 1)
                g.DrawRectangle(Light, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
                Light.Dispose()
        End Select

        If Me.DesignMode Then
            ' The designer has no message, so the first icon that is set is drawn as a preview,
            ' without text.
            If Not IsNothing(_LowPriorityIcon) Then
                g.DrawIcon(_LowPriorityIcon, ImportanceRectangle)
            ElseIf Not IsNothing(_MediumPriorityIcon) Then
                g.DrawIcon(_MediumPriorityIcon, ImportanceRectangle)
            ElseIf Not IsNothing(_HighPriorityIcon) Then
                g.DrawIcon(_HighPriorityIcon, ImportanceRectangle)
            End If
            e.Graphics.DrawImage(IconImage, 0, 0)
        Else
            If Not IsNothing(_CurrentMessage) Then
                Select Case _CurrentMessage.Importance
                    Case OSMessage.MessageImportanceConstants.osIMPORT_LOW
                        If Not IsNothing(_LowPriorityIcon) Then
                            g.DrawIcon(_LowPriorityIcon, ImportanceRectangle)
                            ' Places the panel right of the icon: for Height 30 and Width 200,
                            ' Left = 3 + 24 + 3 = 30 and Width = 200 - 3 - 24 - 6 = 167.
                            pnlTextArea.Left = ImportanceRectangle.Left + ImportanceRectangle.Width + 3
                            pnlTextArea.Width = (Me.Width - ImportanceRectangle.Left) - _
                                                ImportanceRectangle.Width - 6
                        Else
                            ' With no icon for this level, the panel takes the full width less a
                            ' 3-pixel margin on each side.
                            pnlTextArea.Left = 3
                            pnlTextArea.Width = Me.Width - 6
                        End If

                    Case OSMessage.MessageImportanceConstants.osIMPORT_MEDIUM
                        If Not IsNothing(_MediumPriorityIcon) Then
                            g.DrawIcon(_MediumPriorityIcon, ImportanceRectangle)
                            pnlTextArea.Left = ImportanceRectangle.Left + ImportanceRectangle.Width + 3
                            pnlTextArea.Width = (Me.Width - ImportanceRectangle.Left) - ImportanceRectangle.Width - 6
                        Else
                            pnlTextArea.Left = 3
                            pnlTextArea.Width = Me.Width - 6
                        End If

                    Case OSMessage.MessageImportanceConstants.osIMPORT_HIGH
                        If Not IsNothing(_HighPriorityIcon) Then
                            g.DrawIcon(_HighPriorityIcon, ImportanceRectangle)
                            pnlTextArea.Left = ImportanceRectangle.Left + ImportanceRectangle.Width + 3
                            pnlTextArea.Width = (Me.Width - ImportanceRectangle.Left) - _
                                ImportanceRectangle.Width - 6
                        Else
                            pnlTextArea.Left = 3
                            pnlTextArea.Width = Me.Width - 6
                        End If

                    ' An importance outside the three levels draws no icon and leaves the panel
                    ' where it is.
                    Case Else

                        If _MessageDisplayType = MessageDisplayTypeConstants.osStatic Then
                            _CurrentLeftPosition = 3
                        End If

                End Select
                ' The control surface is finished at this point, and the bitmap is replaced by one
                ' the size of the panel for the text.
                e.Graphics.DrawImage(IconImage, 0, 0)
                g.Dispose()
                IconImage.Dispose()

                IconImage = New Bitmap(pnlTextArea.Width, pnlTextArea.Height, Imaging.PixelFormat.Format24bppRgb)

                g = Graphics.FromImage(IconImage)

                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

                'Determine if scrolling needs to be checked, and do it
                If _MessageDisplayType = MessageDisplayTypeConstants.osFromRightToLeft Then
                    ' The text moves on every paint, not on every tick, so any other repaint, such
                    ' as a resize, also moves it.
                    _CurrentLeftPosition -= _ScrollSize
                Else
                    _CurrentLeftPosition = 3
                End If
                ' The text has left the panel once its right edge is below 0; for example, left
                ' -121 with a 120-pixel-wide string gives -1. In static mode left is 3, so this
                ' cannot hold.
                If _CurrentLeftPosition + g.MeasureString _
                (_CurrentMessage.Text, pnlTextArea.Font).Width < 0 Then

                    'Check to see if there are other messages
                    If _DisplayingMultipleMessages Then
                        ' With a list, the next unignored message takes over; with a single
                        ' message, the same text restarts from the right edge.
                        _CurrentMessage = GetNextMessage()
                        RaiseEvent MessageChange(_CurrentMessage)
                    End If
                    _CurrentLeftPosition = pnlTextArea.Width
                End If

                ' Gives the text bitmap the control's background colour before the text is drawn.
                g.FillRectangle(BackBrush, -1, -1, IconImage.Width + 1, IconImage.Height + 1)

                ' Checked again because GetNextMessage above returns Nothing when every message is
                ' ignored.
                If Not IsNothing(_CurrentMessage) Then

                    'Add text to control
                    'Determine X and Y coordinates to draw at

                    yPosition = (CSng(pnlTextArea.Height) - _
                            g.MeasureString(_CurrentMessage.Text, pnlTextArea.Font).Height) / 2

                    ' Centres the text vertically: for a 22-pixel panel and a 14-pixel-high
                    ' string, y = (22 - 14) / 2 = 4.
                    Dim DrawingHere As New PointF((CSng(_CurrentLeftPosition)), CSng(yPosition))

                    'Message
                    Using TextBrush As New SolidBrush(_ForeColor)
                        g.DrawString(_CurrentMessage.Text, pnlTextArea.Font, _
                            TextBrush, DrawingHere)
                    End Using

                    ' The text bitmap is drawn straight onto pnlTextArea through a Graphics
                    ' created for it, not through this control's paint surface.
                    Using PanelGraphics As Graphics = pnlTextArea.CreateGraphics
                        PanelGraphics.DrawImage(IconImage, 0, 0)
                    End Using
                End If
            Else
                ' With no current message, only the background and border are shown.
                e.Graphics.DrawImage(IconImage, 0, 0)
            End If
        End If
        g.Dispose()
        IconImage.Dispose()
        BackBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Reset shared by both display methods: it applies ChangeInterval to the timer, puts the text
    ''' at the right edge and marks the control active. Callers start the timer themselves.
    ''' </summary>
    Private Sub SetStartSettings()
        tmrControl.Stop()
        tmrControl.Interval = _ChangeInterval
        _CurrentLeftPosition = pnlTextArea.Width
        _IsActive = True
    End Sub

    Public Sub DisplayMessages(ByVal Messages As OSMessages)

        'Let go of the old messages for an empty list; the caller's collection stays as it is
        If Not IsNothing(_OSMessages) Then
            _OSMessages = New OSMessages
        End If

        ' When Messages is Nothing, the method ends after dropping the old list.
        If Not IsNothing(Messages) Then
            If _IsActive Then
                tmrControl.Stop()
            End If
            SetStartSettings()
            ' This must be set, along with _OSMessages and the -1 position, before GetNextMessage
            ' runs: in single mode it returns Nothing, and it starts searching one past the
            ' position.
            _DisplayingMultipleMessages = True
            _OSMessages = Messages
            _CurrentMessagePosition = -1
            _CurrentMessage = GetNextMessage()
            ' Raised even when the list is empty or fully ignored, in which case the argument is
            ' Nothing.
            RaiseEvent MessageChange(_CurrentMessage)
            _CurrentLeftPosition = pnlTextArea.Width
            Me.Invalidate()
            tmrControl.Start()
        End If

    End Sub

    Public Sub DisplayMessage(ByVal [Message] As OSMessage)
        SetStartSettings()
        ' In single mode GetNextMessage returns Nothing, so static ticks keep this message and
        ' scrolling restarts it from the right edge.
        _DisplayingMultipleMessages = False
        _CurrentMessage = [Message]
        _CurrentLeftPosition = pnlTextArea.Width
        RaiseEvent MessageChange([Message])
        Me.Invalidate()
        tmrControl.Start()
    End Sub

    Private Sub OSNotifier_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        Dim ImportanceRectangle As New Rectangle(3, 3, Me.Height - 6, Me.Height - 6)

        With Me.pnlTextArea
            ' Space for an icon is reserved when any of the three icons is set, whatever the
            ' current level; Paint then sets Left and Width for the actual level.
            If Not IsNothing(_LowPriorityIcon) Or Not IsNothing(_MediumPriorityIcon) Or _
                    Not IsNothing(_HighPriorityIcon) Then
                ' For Height 30 and Width 200 this gives Left = 3 + 24 + 4 = 31 and Width = 200 -
                ' 7 - 30 = 163.
                .Left = ImportanceRectangle.Left + ImportanceRectangle.Width + 4
                .Width = Me.Width - 7 - (ImportanceRectangle.Left + ImportanceRectangle.Width + 3)
            Else
                .Left = 4
                .Width = Me.Width - 7
            End If
            .BackColor = Me.BackColor
            .ForeColor = Me.ForeColor
            ' Paint measures and draws with the panel's font, so the control's Font reaches the
            ' text only through this copy.
            .Font = Me.Font
            .Top = 4
            ' The panel sits 4 pixels inside the top and bottom edges; for example, a 30-pixel
            ' control gives a panel 22 pixels high.
            .Height = Me.Height - 8
        End With

        Me.Invalidate()

    End Sub

    Private Sub tmrControl_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrControl.Tick
        ' A tick does nothing while the control is hidden, stopped or has no message.
        If Me.Visible And _IsActive And Not IsNothing(_CurrentMessage) Then

            ' In static mode with a list, ChangeInterval is how long each message stays on screen;
            ' scrolling messages change in Paint instead.
            If _MessageDisplayType = MessageDisplayTypeConstants.osStatic AndAlso _DisplayingMultipleMessages Then
                'Display next static message
                ' Wraps back to the first message after the last and skips ignored ones.
                _CurrentMessage = GetNextMessage()
                RaiseEvent MessageChange(_CurrentMessage)
            End If

            Me.Invalidate()

            ' Update forces the pending paint to run now, so the repaint, and with it one scroll
            ' step, happens within the tick.
            Me.Update()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the current message and position; DisplayMessage or DisplayMessages starts the display
    ''' again.
    ''' </summary>
    Public Sub StopDisplay()
        tmrControl.Stop()
        _IsActive = False
    End Sub

    Private Sub OSNotifier_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave, pnlTextArea.MouseLeave
        If Me.Visible Then
            ' Runs on leaving either the control or the panel, whether or not pausing is on, and
            ' restarts the timer only if the display was active.
            tmrControl.Enabled = _IsActive
        End If
    End Sub

    Private Sub OSNotifier_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter, pnlTextArea.MouseEnter
        If _PauseOnMouseOver And Me.Visible Then
            ' Saves whether the timer was running, so MouseLeave restarts it only if it had been
            ' running.
            _IsActive = tmrControl.Enabled
            tmrControl.Stop()
        End If
    End Sub
#End Region

#Region "Private Methods"

    Private Function GetNextMessage() As OSMessage
        ' The search ends when the position comes back to where it started, so one call tries each
        ' index at most once.
        Dim First As Integer = _CurrentMessagePosition

        Dim NextMessage As OSMessage

        If _DisplayingMultipleMessages Then
            Do
                _CurrentMessagePosition += 1
                Try
                    ' Reading one past the end raises an exception from the list, which the empty
                    ' Catch absorbs; the check below then sets the position back to -1, so the
                    ' next pass starts at index 0.
                    If Not _OSMessages(_CurrentMessagePosition).Ignore Then
                        NextMessage = _OSMessages(_CurrentMessagePosition)
                        Exit Do
                    End If
                Catch ex As Exception

                End Try

                ' Example: with three messages, position 1 and message 2 ignored, the loop tries
                ' 2, then 3 (caught and reset to -1), then 0, and returns message 0 with the
                ' position left at 0. If every message is ignored, the result is Nothing.
                If _CurrentMessagePosition > _OSMessages.Count - 1 Then
                    _CurrentMessagePosition = -1
                End If

            Loop Until First = _CurrentMessagePosition
        End If

        Return NextMessage

    End Function

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Moves to the next message without raising MessageChange; in single-message mode
    ''' GetNextMessage returns Nothing, so this clears the current message.
    ''' </summary>
    Public Sub NextMessage()

        _CurrentMessage = GetNextMessage()
        Me.Invalidate()

    End Sub

#End Region

#Region "Event Handlers"

    Private Sub OSNotifier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlTextArea.Click, MyBase.Click
        ' AndAlso skips reading Link when there is no current message, and a link is followed only
        ' while MessageIsLink is True.
        If MessageIsLink And Not IsNothing(_CurrentMessage) AndAlso Not IsNothing(_CurrentMessage.Link) Then
            Try
                Using p As New System.Diagnostics.Process
                    ' The Uri's full string is passed to the process as the file to open.
                    p.StartInfo.FileName = _CurrentMessage.Link.ToString
                    p.Start()
                End Using
            Catch ex As Exception
                Throw ex
            Finally
                ' Finally raises LinkClicked before any exception from Start is rethrown, so
                ' handlers see every click on a link.
                RaiseEvent LinkClicked(_CurrentMessage.Link)
            End Try
        End If

    End Sub

#End Region

End Class
