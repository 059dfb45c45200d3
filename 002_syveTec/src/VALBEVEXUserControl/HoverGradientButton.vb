Imports System.Drawing.Drawing2D

Namespace VALBEVEXUserControl

    ''' <summary>
    ''' Gradient button with hover and selected looks. As a CheckBox a click toggles Selected; as a
    ''' RadioButton or AllOneGradient button it selects itself and clears the other buttons of its
    ''' OptionGroup in the same parent; an AreaButton is a plain button.
    ''' </summary>
    Public Class HoverGradientButton
        Inherits Control

        Public Enum HoverButtonType
            AreaButton
            CheckBox
            RadioButton
            AllOneGradient
        End Enum

        ''' <summary>
        ''' Raised when Selected changes, so that a data binding of Selected works both ways.
        ''' </summary>
        Public Event SelectedChanged As EventHandler

        Private m_Selected As Boolean
        Private m_Hover As Boolean
        Private m_ToolTipActive As Boolean
        Private m_ToolTipText As String = String.Empty
        Private m_ToolTip As New ToolTip

        ''' <summary>
        ''' An AreaButton changes nothing on click, but Selected can still be set in code.
        ''' </summary>
        Public Property ButtonType As HoverButtonType = HoverButtonType.AreaButton
        Public Property BackColor1 As Color = Color.FromArgb(221, 236, 254)
        Public Property BackColor2 As Color = Color.FromArgb(129, 169, 226)
        Public Property GradientMode As LinearGradientMode = LinearGradientMode.Vertical
        Public Property SelectedColor1 As Color = Color.FromArgb(255, 244, 204)
        Public Property SelectedColor2 As Color = Color.FromArgb(255, 208, 145)
        Public Property Image As Image
        Public Property ImageSelected As Image
        Public Property ImageAlign As ContentAlignment = ContentAlignment.MiddleLeft
        Public Property TextAlign As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property TextQuality As VALBEVEXEnums.TextRendering = VALBEVEXEnums.TextRendering.ClearType
        Public Property BorderNormal As Boolean = True
        Public Property BorderHover As Boolean = True
        Public Property BorderSelected As Boolean = True
        ''' <summary>
        ''' OptionGroup defaults to 0, so all radio-style buttons of one type under one parent form
        ''' a single group until they are given different numbers.
        ''' </summary>
        Public Property OptionGroup As Integer

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property Selected() As Boolean
            Get
                Return m_Selected
            End Get
            Set(ByVal Value As Boolean)
                ' Without a change there is no repaint, binding write or event.
                If Value = m_Selected Then Return
                m_Selected = Value
                ' Only selecting clears the others; deselecting leaves siblings alone. Only
                ' buttons in the same Parent with the same OptionGroup and the same ButtonType are
                ' cleared, so a RadioButton does not clear an AllOneGradient button.
                If Value AndAlso (ButtonType = HoverButtonType.RadioButton OrElse ButtonType = HoverButtonType.AllOneGradient) AndAlso Parent IsNot Nothing Then
                    For Each ctl As Control In Parent.Controls
                        Dim other As HoverGradientButton = TryCast(ctl, HoverGradientButton)
                        If other IsNot Nothing AndAlso other IsNot Me AndAlso other.OptionGroup = OptionGroup AndAlso other.ButtonType = ButtonType Then
                            ' Each cleared sibling runs this setter itself, so it repaints, writes
                            ' its own binding and raises its own SelectedChanged.
                            other.Selected = False
                        End If
                    Next
                End If
                ' Siblings are cleared before this button's event, so SelectedChanged handlers
                ' already see the group in its final state.
                Invalidate()
                ' A bound Selected is written back at once, as a check box's Checked would be.
                For Each b As Binding In DataBindings
                    If b.PropertyName = "Selected" Then b.WriteValue()
                Next
                RaiseEvent SelectedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ToolTipActive() As Boolean
            Get
                Return m_ToolTipActive
            End Get
            Set(ByVal Value As Boolean)
                m_ToolTipActive = Value
                ' Passing Nothing removes the tooltip while keeping m_ToolTipText for later.
                m_ToolTip.SetToolTip(Me, If(Value, m_ToolTipText, Nothing))
            End Set
        End Property

        Public Property ToolTipText() As String
            Get
                Return m_ToolTipText
            End Get
            Set(ByVal Value As String)
                m_ToolTipText = Value
                ' Re-running the ToolTipActive setter applies new text at once, but only while the
                ' tooltip is active.
                ToolTipActive = m_ToolTipActive
            End Set
        End Property

        Public Sub PerformClick()
            ' A disabled button ignores PerformClick. Going through OnClick applies the same
            ' selection rules as a mouse click.
            If Enabled Then OnClick(EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' The selection changes before Click is raised, so handlers read the new state.
        ''' </summary>
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Select Case ButtonType
                Case HoverButtonType.CheckBox
                    ' A CheckBox toggles on each click. A RadioButton or AllOneGradient stays
                    ' selected on a second click, so clicking never deselects it.
                    Selected = Not Selected
                Case HoverButtonType.RadioButton, HoverButtonType.AllOneGradient
                    Selected = True
            End Select
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            MyBase.OnMouseEnter(e)
            m_Hover = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            MyBase.OnMouseLeave(e)
            m_Hover = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim rect As Rectangle = ClientRectangle
            If rect.Width < 1 OrElse rect.Height < 1 Then Return
            ' A disabled button never shows the hover look.
            Dim hover As Boolean = m_Hover AndAlso Enabled

            ' The selected look wins over hover. Hover swaps the two normal colours, which turns
            ' the gradient around.
            If m_Selected Then
                DrawingHelper.PaintGradientRectangle(g, 0, 0, rect.Width, rect.Height, SelectedColor1, SelectedColor2, GradientMode)
            ElseIf hover Then
                DrawingHelper.PaintGradientRectangle(g, 0, 0, rect.Width, rect.Height, BackColor2, BackColor1, GradientMode)
            Else
                DrawingHelper.PaintGradientRectangle(g, 0, 0, rect.Width, rect.Height, BackColor1, BackColor2, GradientMode)
            End If

            ' ImageSelected replaces Image only while selected and only if it is set.
            Dim img As Image = If(m_Selected AndAlso ImageSelected IsNot Nothing, ImageSelected, Image)
            ' By default the text gets a 2-pixel margin on each side.
            Dim textRect As New RectangleF(2, 0, rect.Width - 4, rect.Height)
            If img IsNot Nothing Then
                ' The image is aligned inside the client area shrunk by 2 pixels on each side. For
                ' a 100x30 button and a 16x16 image at MiddleLeft, it lands at (2, 2 + 1*10\2) =
                ' (2, 7).
                Dim p As Point = DrawingHelper.AlignedPoint(Rectangle.Inflate(rect, -2, -2), img.Size, ImageAlign)
                If Enabled Then
                    g.DrawImage(img, p.X, p.Y, img.Width, img.Height)
                Else
                    ControlPaint.DrawImageDisabled(g, img, p.X, p.Y, Color.Transparent)
                End If
                Select Case ImageAlign
                    ' Only left-aligned images push the text right. With p.X = 2 and a 16-pixel
                    ' image, the text starts at 20 and is 100-2-16-4 = 78 wide. Centre- or
                    ' right-aligned images share the space with the text.
                    Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                        textRect = New RectangleF(p.X + img.Width + 2, 0, Math.Max(1, rect.Width - p.X - img.Width - 4), rect.Height)
                End Select
            End If

            DrawingHelper.WriteText(g, Text, Font, TextAlign, TextQuality, If(Enabled, ForeColor, SystemColors.GrayText), textRect)

            ' Exactly one of the three border flags applies, chosen by state. The border colour
            ' follows hover alone, so a hovered selected button also gets the highlight colour.
            If (m_Selected AndAlso BorderSelected) OrElse (Not m_Selected AndAlso hover AndAlso BorderHover) OrElse (Not m_Selected AndAlso Not hover AndAlso BorderNormal) Then
                Using p As New Pen(If(hover, SystemColors.Highlight, SystemColors.ControlDark))
                    ' One pixel is taken off each size because DrawRectangle covers width + 1
                    ' pixels, which keeps the right and bottom lines inside the control.
                    g.DrawRectangle(p, 0, 0, rect.Width - 1, rect.Height - 1)
                End Using
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Panel with a gradient background that lines its buttons up from left to right when
    ''' AutoArrange is set, AutoArrangeButtonSpace pixels apart.
    ''' </summary>
    Public Class HoverButtonBand
        Inherits Panel

        Public Property AutoArrange As Boolean
        Public Property AutoArrangeButtonSpace As Integer = 5
        Public Property Border As Boolean
        Public Property BackColor1 As Color = Color.FromArgb(221, 236, 254)
        Public Property BackColor2 As Color = Color.FromArgb(129, 169, 226)
        Public Property GradientMode As LinearGradientMode = LinearGradientMode.Vertical

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            ' Arranging runs after the base layout, so docked children are already placed and are
            ' left out here, as are hidden ones.
            MyBase.OnLayout(levent)
            If Not AutoArrange Then Return
            Dim items As New List(Of Control)
            For Each ctl As Control In Controls
                If ctl.Dock = DockStyle.None AndAlso ctl.Visible Then items.Add(ctl)
            Next
            ' Sorting by the current Left keeps the order the buttons already have on screen.
            items.Sort(Function(a, b) a.Left.CompareTo(b.Left))
            ' Buttons are packed from x = 5, and only Left is changed. For widths 60 and 80 with a
            ' spacing of 5, they land at 5 and 70.
            Dim x As Integer = 5
            For Each ctl As Control In items
                ctl.Left = x
                x += ctl.Width + AutoArrangeButtonSpace
            Next
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            ' The base method is not called, so BackColor is replaced by the gradient. The
            ' optional border is drawn over it.
            DrawingHelper.PaintGradientRectangle(e.Graphics, 0, 0, Width, Height, BackColor1, BackColor2, GradientMode)
            If Border Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub

    End Class

    ''' <summary>
    ''' Panel with a gradient background.
    ''' </summary>
    Public Class GradientPanelXP
        Inherits Panel

        Public Property BackColor1 As Color = Color.FromArgb(221, 236, 254)
        Public Property BackColor2 As Color = Color.FromArgb(129, 169, 226)
        Public Property Gradient As LinearGradientMode = LinearGradientMode.Vertical

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            ' The base method is not called, so the gradient replaces BackColor. Zero sizes are
            ' skipped inside PaintGradientRectangle.
            DrawingHelper.PaintGradientRectangle(e.Graphics, 0, 0, Width, Height, BackColor1, BackColor2, Gradient)
        End Sub

    End Class

End Namespace
