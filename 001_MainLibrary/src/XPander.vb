Imports System.Drawing.Drawing2D

''' <summary>
''' Panel with a caption bar. A click on the caption expands or collapses the content when
''' CanToggle is set; collapsed, only the caption of CaptionHeight pixels stays visible.
''' </summary>
Public Class XPander
    Inherits Panel

    Public Enum CaptionStyleEnum
        Normal
        Angled
        Style1
    End Enum

    Public Enum ChevronStyleEnum
        None
        Angled
        Style1
    End Enum

    ''' <summary>
    ''' Only Expand raises this event, after the height has been restored; Collapse raises nothing.
    ''' </summary>
    Public Event XPanderExpanded(ByVal x As XPander)

    ''' <summary>
    ''' The panel starts expanded, so the first Collapse is what records m_ExpandedHeight. Expand
    ''' therefore never restores a height that was never set.
    ''' </summary>
    Private m_Expanded As Boolean = True
    ''' <summary>
    ''' Written only by Collapse and read only by Expand. If Height is changed while the panel is
    ''' collapsed, that change is lost on the next Expand.
    ''' </summary>
    Private m_ExpandedHeight As Integer
    Private m_CaptionText As String = String.Empty
    Private m_TooltipText As String
    Private m_ShowTooltips As Boolean
    ''' <summary>
    ''' True while the pointer is over the caption band. Only changes of this flag repaint the
    ''' caption, not every mouse move.
    ''' </summary>
    Private m_Hover As Boolean
    Private m_ToolTip As New ToolTip

    Public Property Animated As Boolean
    Public Property AnimationTime As Integer
    Public Shadows Property BorderStyle As Border3DStyle = Border3DStyle.Flat
    Public Property CanToggle As Boolean = True
    Public Property CaptionFont As Font = New Font("Tahoma", 8.25!, FontStyle.Bold)
    Public Property CaptionLeftColor As Color = Color.White
    Public Property CaptionRightColor As Color = Color.FromArgb(199, 211, 247)
    Public Property CaptionTextColor As Color = Color.FromArgb(33, 93, 198)
    Public Property CaptionTextHighlightColor As Color = Color.FromArgb(66, 142, 255)
    Public Property CaptionStyle As CaptionStyleEnum
    Public Property CaptionAlign As ContentAlignment = ContentAlignment.MiddleLeft
    Public Property CaptionCurveRadius As Integer = 7
    Public Property CaptionHeight As Integer = 25
    Public Property ChevronStyle As ChevronStyleEnum
    Public Property CollapsedHighlightImage As Bitmap
    Public Property CollapsedImage As Bitmap
    Public Property ExpandedHighlightImage As Bitmap
    Public Property ExpandedImage As Bitmap
    Public Property Image As Image
    Public Property DrawBorder As Boolean = True
    Public Property PaneTopLeftColor As Color = Color.FromArgb(214, 223, 247)
    Public Property PaneBottomRightColor As Color = Color.FromArgb(214, 223, 247)
    Public Property Gradient As LinearGradientMode = LinearGradientMode.Horizontal

    Public Sub New()
        ' UserPaint with AllPaintingInWmPaint lets OnPaint draw the whole control, and
        ' DoubleBuffer avoids flicker. ResizeRedraw repaints on every resize, which the gradients
        ' need because they are sized to the control.
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
    End Sub

    Public Property CaptionText() As String
        Get
            Return m_CaptionText
        End Get
        Set(ByVal Value As String)
            m_CaptionText = Value
            Invalidate()
        End Set
    End Property

    Public Property ShowTooltips() As Boolean
        Get
            Return m_ShowTooltips
        End Get
        Set(ByVal Value As Boolean)
            m_ShowTooltips = Value
            ' Passing Nothing removes the tooltip, so switching off hides it without losing
            ' m_TooltipText.
            m_ToolTip.SetToolTip(Me, If(Value, m_TooltipText, Nothing))
        End Set
    End Property

    Public Property TooltipText() As String
        Get
            Return m_TooltipText
        End Get
        Set(ByVal Value As String)
            m_TooltipText = Value
            ' Re-running the ShowTooltips setter applies the new text at once, but only when
            ' tooltips are switched on.
            ShowTooltips = m_ShowTooltips
        End Set
    End Property

    Public ReadOnly Property IsExpanded() As Boolean
        Get
            Return m_Expanded
        End Get
    End Property

    ''' <summary>
    ''' Shows the content again at the height it had before Collapse.
    ''' </summary>
    Public Sub Expand()
        ' The early return keeps a second Expand from applying a stale m_ExpandedHeight and from
        ' raising the event again.
        If m_Expanded Then Return
        m_Expanded = True
        Height = m_ExpandedHeight
        Invalidate()
        RaiseEvent XPanderExpanded(Me)
    End Sub

    Public Sub Collapse()
        If Not m_Expanded Then Return
        ' The full height is saved before shrinking. For example, Height 200 with CaptionHeight 25
        ' collapses to 25, and Expand goes back to 200.
        m_ExpandedHeight = Height
        m_Expanded = False
        Height = CaptionHeight
        Invalidate()
    End Sub

    Private Function CaptionRectangle() As Rectangle
        Return New Rectangle(0, 0, Width, CaptionHeight)
    End Function

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' Toggling happens on a left-button release inside the caption, and only when CanToggle is
        ' set.
        If CanToggle AndAlso e.Button = MouseButtons.Left AndAlso CaptionRectangle.Contains(e.Location) Then
            If m_Expanded Then Collapse() Else Expand()
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        ' Cursor and caption repaint change only when the pointer crosses the caption edge. The
        ' hand cursor appears only if the caption can toggle.
        Dim hover As Boolean = CaptionRectangle.Contains(e.Location)
        If hover <> m_Hover Then
            m_Hover = hover
            Cursor = If(hover AndAlso CanToggle, Cursors.Hand, Cursors.Default)
            Invalidate(CaptionRectangle)
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        ' No mouse move arrives once the pointer has left the control, so the hover look is
        ' cleared here.
        m_Hover = False
        Invalidate(CaptionRectangle)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim cap As Rectangle = CaptionRectangle()
        ' This guard avoids building a LinearGradientBrush on an empty rectangle, which throws.
        If Width < 1 OrElse CaptionHeight < 1 Then Return

        ' The pane is painted only when expanded and taller than the caption. Its gradient is
        ' always diagonal; Gradient applies to the caption only.
        If m_Expanded AndAlso Height > CaptionHeight Then
            Dim pane As New Rectangle(0, CaptionHeight, Width, Height - CaptionHeight)
            Using br As New LinearGradientBrush(pane, PaneTopLeftColor, PaneBottomRightColor, LinearGradientMode.ForwardDiagonal)
                g.FillRectangle(br, pane)
            End Using
            If DrawBorder Then ControlPaint.DrawBorder3D(g, pane, BorderStyle)
        End If

        Using br As New LinearGradientBrush(cap, CaptionLeftColor, CaptionRightColor, Gradient)
            g.FillRectangle(br, cap)
        End Using

        ' Caption text starts 4 pixels in, or after the image. A 16-pixel image, centred
        ' vertically at (25-16)\2 = 4, moves the text to x = 22.
        Dim textLeft As Integer = 4
        If Image IsNot Nothing Then
            g.DrawImage(Image, 2, Math.Max(0, (CaptionHeight - Image.Height) \ 2))
            textLeft = Image.Width + 6
        End If

        Dim chevron As Bitmap
        If m_Expanded Then
            ' The highlight image is used only while hovering and only if one is set. Otherwise
            ' the plain image is used, which may be Nothing.
            chevron = If(m_Hover AndAlso ExpandedHighlightImage IsNot Nothing, ExpandedHighlightImage, ExpandedImage)
        Else
            chevron = If(m_Hover AndAlso CollapsedHighlightImage IsNot Nothing, CollapsedHighlightImage, CollapsedImage)
        End If
        Dim textRight As Integer = Width - 4
        If CanToggle AndAlso ChevronStyle <> ChevronStyleEnum.None AndAlso chevron IsNot Nothing Then
            ' The chevron sits 4 pixels from the right edge. For Width 200 and a 16-pixel chevron,
            ' textRight is 178 and the chevron is drawn at x = 180.
            textRight = Width - chevron.Width - 6
            g.DrawImage(chevron, textRight + 2, Math.Max(0, (CaptionHeight - chevron.Height) \ 2))
        End If

        ' Only the horizontal part of CaptionAlign is used, and left alignments keep the default
        ' Near. The text is always centred vertically, stays on one line and ends in an ellipsis
        ' when it is too long.
        Dim sf As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
        Select Case CaptionAlign
            Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                sf.Alignment = StringAlignment.Center
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                sf.Alignment = StringAlignment.Far
        End Select
        sf.LineAlignment = StringAlignment.Center
        Using br As New SolidBrush(If(m_Hover AndAlso CanToggle, CaptionTextHighlightColor, CaptionTextColor))
            ' Math.Max keeps the text box at least one pixel wide when the image and chevron
            ' overlap on a narrow panel.
            g.DrawString(m_CaptionText, CaptionFont, br, New RectangleF(textLeft, 0, Math.Max(1, textRight - textLeft), CaptionHeight), sf)
        End Using
        ' The base call comes last, so Paint event handlers draw on top of the caption.
        MyBase.OnPaint(e)
    End Sub

End Class

''' <summary>
''' Panel that holds XPander panels one under another on a gradient from BackColorLight to
''' BackColorDark.
''' </summary>
Public Class XPanderList
    Inherits Panel

    Public Property BackColorDark As Color = Color.FromArgb(99, 117, 214)
    Public Property BackColorLight As Color = Color.FromArgb(123, 162, 231)

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' The size guard is needed because the gradient brush throws on an empty rectangle. The
        ' base method is not called, so BackColor itself is never painted.
        If Width < 1 OrElse Height < 1 Then Return
        Using br As New LinearGradientBrush(ClientRectangle, BackColorLight, BackColorDark, LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(br, ClientRectangle)
        End Using
    End Sub

End Class
