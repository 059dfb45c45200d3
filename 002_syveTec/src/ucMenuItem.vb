Imports System.Drawing.Drawing2D

''' <summary>
''' Owner-drawn menu item: measures and draws its text, shortcut, image and check mark, and the
''' highlight from its colours.
''' </summary>
Public Class ucMenuItem
    Inherits MenuItem

    Public Enum CheckedMenuStyles
        BorderAndFill
        LargeTickMark
    End Enum
    Public Enum HighLightColorDrawStyle
        Gradient
        MSWordStyle
    End Enum
    Public Enum IconStyle
        Shadow
    End Enum
    Public Enum MenuBarFillStyles
        Solid
        FillSolidColor
    End Enum
    Public Enum PreDefinedHighLightColors
        MPC
        OfficeXP
    End Enum
    Public Enum PreDefinedGrHighLightColors
        DefaultBlack
        Red
    End Enum
    Public Enum PreDefinedSideBarGradientColors
        Custom
        DarkOffice
    End Enum
    Public Enum SideBarDrawStyle
        Office2k
        FillSolidColor
    End Enum

    ''' <summary>
    ''' Width in pixels of the icon and check strip at the left of drop-down items. It is also the
    ''' width measured for separators.
    ''' </summary>
    Private Const IconWidth As Integer = 24

    Public Property BackColor As Color = SystemColors.Menu
    Public Property CheckedImageIndex As Integer
    Public Property CheckedMenuItemBackColor As Color = SystemColors.Control
    Public Property CheckedMenuItemBorderColor As Color = SystemColors.ControlDark
    Public Property CheckedMenuItemDisabledBackColor As Color = SystemColors.Control
    Public Property CheckedMenuItemIconShadowColor As Color = Color.Gray
    Public Property CheckedMenuItemStyle As CheckedMenuStyles
    Public Property CheckedMenuItemTickMarkColor As Color = SystemColors.ControlText
    Public Property FillMenuBarItem As Boolean
    Public Property HighLightForeColor As Color = SystemColors.HighlightText
    Public Property HighLightScheme As HighLightColorDrawStyle
    Public Property HiliteGradientColor1 As Color = Color.WhiteSmoke
    Public Property HiliteGradientColor2 As Color = Color.CornflowerBlue
    Public Property HiLiteGradientStyle As LinearGradientMode
    Public Property IconHiLiteStyle As IconStyle
    Public Property IconShadowColor As Color = Color.Gray
    Public Property ImageIndex As Integer
    Public Property Image As Image
    Public Property MakeCheckedMenuItemIconTransparent As Boolean
    Public Property MakeTransparentIcon As Boolean
    Public Property MenuBarItemBorderColor As Color = Color.Black
    Public Property MenuBarItemFillColor As Color = SystemColors.Menu
    Public Property MenuBarItemFillingStyle As MenuBarFillStyles
    Public Property MenuBarItemGradientColor1 As Color = SystemColors.Menu
    Public Property MenuBarItemGradientColor2 As Color = SystemColors.Menu
    Public Property MenuBarItemGradientStyle As LinearGradientMode
    Public Property PreDefinedHiLiteColors As PreDefinedHighLightColors
    Public Property PreDefinedHiLiteGradientColors As PreDefinedGrHighLightColors
    Public Property PreDefinedSideBarGradientColour As PreDefinedSideBarGradientColors
    Public Property ShowBorderAroundMenuBar As Boolean
    Public Property ShowHiliteOverSideBar As Boolean
    Public Property ShowShadowUnderMenuBar As Boolean
    Public Property SideBarGradientStyle As LinearGradientMode
    Public Property SideBarStyle As SideBarDrawStyle

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Text As String, ByVal OnClick As EventHandler)
        MyBase.New(Text, OnClick)
    End Sub

    ''' <summary>
    ''' An item placed directly on a MainMenu is drawn as a menu-bar entry. Any other item is drawn
    ''' as a drop-down entry with an icon strip and shortcut.
    ''' </summary>
    Private ReadOnly Property IsTopLevel() As Boolean
        Get
            Return TypeOf Parent Is MainMenu
        End Get
    End Property

    Private ReadOnly Property ShortcutText() As String
        Get
            If Not ShowShortcut OrElse Shortcut = Shortcut.None Then Return String.Empty
            ' The Keys type converter turns the shortcut into display text, such as a Ctrl plus
            ' letter combination. The result is empty when ShowShortcut is off or no shortcut is
            ' set.
            Return System.ComponentModel.TypeDescriptor.GetConverter(GetType(Keys)).ConvertToString(CType(Shortcut, Keys))
        End Get
    End Property

    Private ReadOnly Property MenuFont() As Font
        Get
            ' The default item of a menu is measured and drawn in bold.
            If DefaultItem Then Return New Font(SystemInformation.MenuFont, FontStyle.Bold)
            Return SystemInformation.MenuFont
        End Get
    End Property

    ''' <summary>
    ''' MeasureItem and DrawItem are raised only for owner-drawn items, so these overrides act only
    ''' while OwnerDraw is set.
    ''' </summary>
    Protected Overrides Sub OnMeasureItem(ByVal e As MeasureItemEventArgs)
        MyBase.OnMeasureItem(e)
        ' A caption of "-" is the separator: 5 pixels tall and as wide as the icon strip.
        If Text = "-" Then
            e.ItemHeight = 5
            e.ItemWidth = IconWidth
            Return
        End If
        ' Ampersands are removed before measuring because they mark the access key and are not
        ' drawn as characters.
        Dim textSize As SizeF = e.Graphics.MeasureString(Text.Replace("&", ""), MenuFont)
        If IsTopLevel Then
            e.ItemWidth = CInt(textSize.Width)
            e.ItemHeight = SystemInformation.MenuHeight
        Else
            Dim shortcutWidth As Single = e.Graphics.MeasureString(ShortcutText, MenuFont).Width
            ' Width is strip + text + shortcut + 24 pixels of gap. For text 60 and shortcut 40,
            ' that gives 24 + 100 + 24 = 148.
            e.ItemWidth = IconWidth + CInt(textSize.Width + shortcutWidth) + 24
            ' Height is at least 22; larger fonts get text height plus 4.
            e.ItemHeight = Math.Max(22, CInt(textSize.Height) + 4)
        End If
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        MyBase.OnDrawItem(e)
        Dim g As Graphics = e.Graphics
        Dim r As Rectangle = e.Bounds
        ' Both Selected and HotLight count as highlighted, so menu-bar entries light up on mouse
        ' over as well as when opened.
        Dim isSelected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected OrElse (e.State And DrawItemState.HotLight) = DrawItemState.HotLight

        Using br As New SolidBrush(If(IsTopLevel, MenuBarItemFillColor, BackColor))
            g.FillRectangle(br, r)
        End Using
        If Not IsTopLevel Then
            ' Drop-down items get the strip gradient behind the icon column before anything else
            ' is drawn on top.
            DrawingHelper.PaintGradientRectangle(g, r.Left, r.Top, IconWidth, r.Height, SystemColors.ControlLightLight, SystemColors.Control, SideBarGradientStyle)
        End If

        If Text = "-" Then
            Using p As New Pen(SystemColors.ControlDark)
                ' The separator line runs from just after the strip to 2 pixels before the right
                ' edge, at the vertical middle. The early return skips highlight and text.
                g.DrawLine(p, r.Left + IconWidth + 2, r.Top + r.Height \ 2, r.Right - 2, r.Top + r.Height \ 2)
            End Using
            Return
        End If

        If isSelected AndAlso Enabled Then
            ' The highlight leaves out the icon strip unless ShowHiliteOverSideBar is set. One
            ' pixel is taken off width and height so its outline stays inside the bounds.
            Dim hr As Rectangle = If(IsTopLevel OrElse ShowHiliteOverSideBar, r, New Rectangle(r.Left + IconWidth, r.Top, r.Width - IconWidth, r.Height))
            hr.Width -= 1 : hr.Height -= 1
            ' Only the Gradient scheme uses the two highlight colours; any other scheme fills a
            ' fixed colour. The outline colour is MenuBarItemBorderColor for both bar and
            ' drop-down items.
            If HighLightScheme = HighLightColorDrawStyle.Gradient Then
                DrawingHelper.PaintGradientRectangle(g, hr.Left, hr.Top, hr.Width, hr.Height, HiliteGradientColor1, HiliteGradientColor2, HiLiteGradientStyle)
            Else
                Using br As New SolidBrush(Color.FromArgb(182, 189, 210))
                    g.FillRectangle(br, hr)
                End Using
            End If
            Using p As New Pen(MenuBarItemBorderColor)
                g.DrawRectangle(p, hr)
            End Using
        End If

        ' A disabled item is grey even when highlighted. A highlighted one uses
        ' HighLightForeColor.
        Dim foreColor As Color = If(Not Enabled, SystemColors.GrayText, If(isSelected, HighLightForeColor, SystemColors.MenuText))
        ' HotkeyPrefix.Show draws the access key underlined instead of showing the ampersand.
        Dim sf As New StringFormat With {.LineAlignment = StringAlignment.Center, .HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show, .FormatFlags = StringFormatFlags.NoWrap}
        Using br As New SolidBrush(foreColor)
            ' Bar entries draw only centred text, with no icon, check mark or shortcut.
            If IsTopLevel Then
                sf.Alignment = StringAlignment.Center
                g.DrawString(Text, MenuFont, br, r, sf)
                Return
            End If
            ' The 16x16 icon box sits 2 pixels in from the left and is centred vertically; in a
            ' 22-pixel row its top is at +3.
            Dim iconRect As New Rectangle(r.Left + 2, r.Top + (r.Height - 16) \ 2, 16, 16)
            If Checked Then
                ' With BorderAndFill, a frame 1 pixel larger than the icon box is filled and
                ' outlined. The check glyph is drawn only when there is no Image; otherwise the
                ' image inside the frame shows the checked state.
                If CheckedMenuItemStyle = CheckedMenuStyles.BorderAndFill Then
                    Using fill As New SolidBrush(If(Enabled, CheckedMenuItemBackColor, CheckedMenuItemDisabledBackColor)), p As New Pen(CheckedMenuItemBorderColor)
                        g.FillRectangle(fill, Rectangle.Inflate(iconRect, 1, 1))
                        g.DrawRectangle(p, Rectangle.Inflate(iconRect, 1, 1))
                    End Using
                End If
                If Image Is Nothing Then ControlPaint.DrawMenuGlyph(g, iconRect, MenuGlyph.Checkmark, foreColor, Color.Transparent)
            End If
            If Image IsNot Nothing Then
                ' A disabled image is drawn greyed against the item's BackColor.
                If Enabled Then g.DrawImage(Image, iconRect) Else ControlPaint.DrawImageDisabled(g, Image, iconRect.X, iconRect.Y, BackColor)
            End If
            Dim textRect As New RectangleF(r.Left + IconWidth + 4, r.Top, r.Width - IconWidth - 8, r.Height)
            g.DrawString(Text, MenuFont, br, textRect, sf)
            ' Text and shortcut share one rectangle. Switching the same format to Far after the
            ' text is drawn pushes the shortcut to the right edge.
            sf.Alignment = StringAlignment.Far
            g.DrawString(ShortcutText, MenuFont, br, textRect, sf)
        End Using
    End Sub

End Class
