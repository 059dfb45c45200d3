' Gives the main window's menus one fixed owner-drawn style, and saves or reloads the
' application's settings. The setMenuItems overloads work as one recursion: the two entry points
' walk the main menu or a context menu, and the ucMenuItem overload styles an item and then calls
' itself for each child. SaveOption and ReloadOption work on the shared AppSetting, ServerSettings
' and Servers values, and ReloadOption rebuilds Servers from ServerSettings.
Imports syveTec
Imports Microsoft.VisualBasic.ControlChars

Module Optionen

    ''' <summary>
    ''' Styles the whole main menu. The typed For Each converts each top-level item to ucMenuItem,
    ''' so a plain MenuItem there would raise an InvalidCastException.
    ''' </summary>
    Public Sub setMenuItems()
        For Each obj As ucMenuItem In myFrmMail.MainMenu1.MenuItems
            setMenuItems(obj)
        Next
    End Sub

    ''' <summary>
    ''' Same walk for a context menu. Only items already in the menu get styled, so call it after
    ''' all items have been added.
    ''' </summary>
    Public Sub setMenuItems(xMenu As ContextMenu)
        For Each obj As ucMenuItem In xMenu.MenuItems
            setMenuItems(obj)
        Next
    End Sub

    ''' <summary>
    ''' Sets every style property on this item, then goes depth-first into its children. An item
    ''' with no children ends the recursion.
    ''' </summary>
    Public Sub setMenuItems(xMenu As ucMenuItem)
        With xMenu
            .BackColor                          = Color.WhiteSmoke
            .CheckedImageIndex                  = 0
            .CheckedMenuItemBackColor           = SystemColors.Control
            .CheckedMenuItemBorderColor         = SystemColors.Control
            .CheckedMenuItemDisabledBackColor   = Color.FromArgb(197, 194, 184)
            .CheckedMenuItemIconShadowColor     = Color.Gray
            .CheckedMenuItemStyle               = ucMenuItem.CheckedMenuStyles.BorderAndFill
            .CheckedMenuItemTickMarkColor       = SystemColors.Control
            .FillMenuBarItem                    = False
            .HighLightForeColor                 = Color.Black
            .HighLightScheme                    = ucMenuItem.HighLightColorDrawStyle.Gradient
            .HiliteGradientColor1               = Color.WhiteSmoke
            .HiliteGradientColor2               = Color.CornflowerBlue
            .HiLiteGradientStyle                = Drawing2D.LinearGradientMode.BackwardDiagonal
            .IconHiLiteStyle                    = ucMenuItem.IconStyle.Shadow
            .IconShadowColor                    = Color.Gray
            .MakeCheckedMenuItemIconTransparent = False
            .MakeTransparentIcon                = False
            .MenuBarItemBorderColor             = Color.Black
            .MenuBarItemFillColor               = SystemColors.Menu
            .MenuBarItemFillingStyle            = ucMenuItem.MenuBarFillStyles.Solid
            .MenuBarItemGradientColor1          = SystemColors.Menu
            .MenuBarItemGradientColor2          = SystemColors.Menu
            .MenuBarItemGradientStyle           = Drawing2D.LinearGradientMode.Vertical
            .OwnerDraw                          = True
            .PreDefinedHiLiteColors             = ucMenuItem.PreDefinedHighLightColors.MPC
            .PreDefinedHiLiteGradientColors     = ucMenuItem.PreDefinedGrHighLightColors.DefaultBlack
            .PreDefinedSideBarGradientColour    = ucMenuItem.PreDefinedSideBarGradientColors.Custom
            .ShowBorderAroundMenuBar            = False
            .ShowHiliteOverSideBar              = True
            .ShowShadowUnderMenuBar             = True
            .SideBarGradientStyle               = Drawing2D.LinearGradientMode.Horizontal
            .SideBarStyle                       = ucMenuItem.SideBarDrawStyle.Office2k
        End With

        ' Each submenu level gets the same style.
        For Each obj As ucMenuItem In xMenu.MenuItems
            setMenuItems(obj)
        Next
    End Sub

    ''' <summary>
    ''' Writes the server settings first, then the application settings.
    ''' </summary>
    Public Sub SaveOption()
        ServerSettings.SaveXML()
        AppSetting.SaveXML()
    End Sub

    ''' <summary>
    ''' Reads the settings from their XML file and the accounts from Servers.xml, and builds Servers:
    ''' one clsPOP3Server per account, each ending its check through Main.CheckEnded.
    ''' </summary>
    Public Sub ReloadOption()
        ' When the file is missing, AppSetting keeps the values it already holds.
        If IO.File.Exists(AppSetting.XMLFileName) Then
            Using reader As New IO.StreamReader(AppSetting.XMLFileName)
                ' The whole object is replaced. XmlSerializer builds it with the parameterless
                ' constructor, so elements missing from the file keep the constructor's defaults.
                AppSetting = CType(New Xml.Serialization.XmlSerializer(GetType(Settings)).Deserialize(reader), Settings)
            End Using
        End If
        ServerSettings = New colPOP3ServerSettingList(True)
        ' Previous server objects are dropped, not reused.
        Servers = New colPOP3ServerList
        For Each setting As clsPOP3ServerSetting In ServerSettings
            ' Each setting gets its own server object, so Servers ends with exactly as many
            ' entries as ServerSettings.
            Servers.Add(New clsPOP3Server(AddressOf CheckEnded) With {.ServerSettings = setting})
        Next
    End Sub

End Module
