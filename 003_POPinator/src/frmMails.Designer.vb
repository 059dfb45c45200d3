Imports Microsoft.Win32
Imports System.Threading
Imports syveTec.VALBEVEXUserControl

Partial Public Class frmMails
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMails))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuMain_Datei = New syveTec.ucMenuItem
        Me.mnuDatei_ReadAll = New syveTec.ucMenuItem
        Me.mnuDatei_ReadOne = New syveTec.ucMenuItem
        Me.MenuItem2 = New syveTec.ucMenuItem
        Me.mnuDatei_Del = New syveTec.ucMenuItem
        Me.mnuDatei_Client = New syveTec.ucMenuItem
        Me.zzmnu_1 = New syveTec.ucMenuItem
        Me.mnuDatei_Exit = New syveTec.ucMenuItem
        Me.zzmnu_2 = New syveTec.ucMenuItem
        Me.mnuDatei_Close = New syveTec.ucMenuItem
        Me.mnuMain_Edit = New syveTec.ucMenuItem
        Me.mnuEdit_Del = New syveTec.ucMenuItem
        Me.mnuEdit_Subject = New syveTec.ucMenuItem
        Me.mnuEdit_From = New syveTec.ucMenuItem
        Me.mnuEdit_White = New syveTec.ucMenuItem
        Me.mnuEdit_View = New syveTec.ucMenuItem
        Me.zzmnu_3 = New syveTec.ucMenuItem
        Me.mnuEdit_Role = New syveTec.ucMenuItem
        Me.mnuMain_View = New syveTec.ucMenuItem
        Me.mnuView_All = New syveTec.ucMenuItem
        Me.mnuView_OK = New syveTec.ucMenuItem
        Me.mnuView_Del = New syveTec.ucMenuItem
        Me.mnuView_Spam = New syveTec.ucMenuItem
        Me.MenuItem1 = New syveTec.ucMenuItem
        Me.mnuView_Bereich = New syveTec.ucMenuItem
        Me.mnuView_BereichRechts = New syveTec.ucMenuItem
        Me.mnuView_BereichLinks = New syveTec.ucMenuItem
        Me.mnuView_BereichAus = New syveTec.ucMenuItem
        Me.mnuView_Status = New syveTec.ucMenuItem
        Me.mnuView_Tipps = New syveTec.ucMenuItem
        Me.mnuMain_Extras = New syveTec.ucMenuItem
        Me.mnuExtras_SpamTest = New syveTec.ucMenuItem
        Me.mnuExtras_ListClear = New syveTec.ucMenuItem
        Me.zzmnu_4 = New syveTec.ucMenuItem
        Me.mnuExtras_Option = New syveTec.ucMenuItem
        Me.mnuMain_Help = New syveTec.ucMenuItem
        Me.mnuHelp_Help = New syveTec.ucMenuItem
        Me.mnuHelp_Info = New syveTec.ucMenuItem
        Me.mnuHelp_Reg = New syveTec.ucMenuItem
        Me.XPanderList1 = New MainLibrary.XPanderList
        Me.XPanderKonten = New MainLibrary.XPander
        Me.XPanderAufgaben = New MainLibrary.XPander
        Me.XPanderDetails = New MainLibrary.XPander
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.PanelRight = New System.Windows.Forms.Panel
        Me.PanelRightTop = New System.Windows.Forms.Panel
        Me.lvw1 = New syveTec.VALBEVEXUserControl.ucListView
        Me.clm2Del = New System.Windows.Forms.ColumnHeader
        Me.clmAtt = New System.Windows.Forms.ColumnHeader
        Me.clmFrom = New System.Windows.Forms.ColumnHeader
        Me.clmSubject = New System.Windows.Forms.ColumnHeader
        Me.clmTo = New System.Windows.Forms.ColumnHeader
        Me.clmByte = New System.Windows.Forms.ColumnHeader
        Me.clmKonto = New System.Windows.Forms.ColumnHeader
        Me.ImageListListView = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList_State = New System.Windows.Forms.ImageList(Me.components)
        Me.XPanderBody = New MainLibrary.XPander
        Me.BodyText1 = New ucRichTextBox(Me.components)
        Me.OsNotifier1 = New syveTec.OSNotifier
        Me.HoverButtonBand_ListTab = New syveTec.VALBEVEXUserControl.HoverButtonBand
        Me.grdButton_Show_All = New syveTec.VALBEVEXUserControl.HoverGradientButton
        Me.grdButton_Show_OK = New syveTec.VALBEVEXUserControl.HoverGradientButton
        Me.grdButton_Show_Del = New syveTec.VALBEVEXUserControl.HoverGradientButton
        Me.grdButton_Show_Spam = New syveTec.VALBEVEXUserControl.HoverGradientButton
        Me.HoverButtonBand1 = New syveTec.VALBEVEXUserControl.HoverButtonBand
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.HoverGradientButton_CTXMenu = New syveTec.VALBEVEXUserControl.HoverGradientButton
        Me.btn_ReadAll = New syveTec.VALBEVEXUserControl.HoverGradientButton
        Me.btn_DelAll = New syveTec.VALBEVEXUserControl.HoverGradientButton
        Me.btn_OpenClient = New syveTec.VALBEVEXUserControl.HoverGradientButton
        Me.btn_Option = New syveTec.VALBEVEXUserControl.HoverGradientButton
        Me.btn_OFF = New syveTec.VALBEVEXUserControl.HoverGradientButton
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.placeholder1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.placeholder2 = New System.Windows.Forms.StatusBarPanel
        Me.ImageList_Menu = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.XPanderList1.SuspendLayout()
        Me.PanelRight.SuspendLayout()
        Me.PanelRightTop.SuspendLayout()
        Me.XPanderBody.SuspendLayout()
        Me.HoverButtonBand_ListTab.SuspendLayout()
        Me.HoverButtonBand1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.placeholder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.placeholder2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMain_Datei, Me.mnuMain_Edit, Me.mnuMain_View, Me.mnuMain_Extras, Me.mnuMain_Help})
        '
        'mnuMain_Datei
        '
        Me.mnuMain_Datei.CheckedImageIndex = 0
        Me.mnuMain_Datei.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Datei.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Datei.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuMain_Datei.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuMain_Datei.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuMain_Datei.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Datei.FillMenuBarItem = False
        Me.mnuMain_Datei.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuMain_Datei.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuMain_Datei.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuMain_Datei.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuMain_Datei.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuMain_Datei.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuMain_Datei.ImageIndex = 0
        Me.mnuMain_Datei.Index = 0
        Me.mnuMain_Datei.MakeCheckedMenuItemIconTransparent = False
        Me.mnuMain_Datei.MakeTransparentIcon = False
        Me.mnuMain_Datei.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuMain_Datei.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuMain_Datei.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuMain_Datei.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuMain_Datei.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuMain_Datei.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuMain_Datei.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDatei_ReadAll, Me.mnuDatei_ReadOne, Me.MenuItem2, Me.mnuDatei_Del, Me.mnuDatei_Client, Me.zzmnu_1, Me.mnuDatei_Exit, Me.zzmnu_2, Me.mnuDatei_Close})
        Me.mnuMain_Datei.OwnerDraw = True
        Me.mnuMain_Datei.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuMain_Datei.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuMain_Datei.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuMain_Datei.ShowBorderAroundMenuBar = False
        Me.mnuMain_Datei.ShowHiliteOverSideBar = True
        Me.mnuMain_Datei.ShowShadowUnderMenuBar = True
        Me.mnuMain_Datei.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMain_Datei.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuMain_Datei.Text = "&Datei"
        '
        'mnuDatei_ReadAll
        '
        Me.mnuDatei_ReadAll.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_ReadAll.CheckedImageIndex = 0
        Me.mnuDatei_ReadAll.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_ReadAll.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_ReadAll.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuDatei_ReadAll.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_ReadAll.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuDatei_ReadAll.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_ReadAll.FillMenuBarItem = False
        Me.mnuDatei_ReadAll.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuDatei_ReadAll.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuDatei_ReadAll.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_ReadAll.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuDatei_ReadAll.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuDatei_ReadAll.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_ReadAll.ImageIndex = 0
        Me.mnuDatei_ReadAll.Index = 0
        Me.mnuDatei_ReadAll.MakeCheckedMenuItemIconTransparent = False
        Me.mnuDatei_ReadAll.MakeTransparentIcon = False
        Me.mnuDatei_ReadAll.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuDatei_ReadAll.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuDatei_ReadAll.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuDatei_ReadAll.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_ReadAll.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_ReadAll.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuDatei_ReadAll.OwnerDraw = True
        Me.mnuDatei_ReadAll.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuDatei_ReadAll.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuDatei_ReadAll.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuDatei_ReadAll.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mnuDatei_ReadAll.ShowBorderAroundMenuBar = False
        Me.mnuDatei_ReadAll.ShowHiliteOverSideBar = True
        Me.mnuDatei_ReadAll.ShowShadowUnderMenuBar = True
        Me.mnuDatei_ReadAll.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuDatei_ReadAll.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuDatei_ReadAll.Text = "Alle E-Mail Konten abfragen"
        '
        'mnuDatei_ReadOne
        '
        Me.mnuDatei_ReadOne.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_ReadOne.CheckedImageIndex = 0
        Me.mnuDatei_ReadOne.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_ReadOne.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_ReadOne.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuDatei_ReadOne.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_ReadOne.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuDatei_ReadOne.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_ReadOne.FillMenuBarItem = False
        Me.mnuDatei_ReadOne.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuDatei_ReadOne.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuDatei_ReadOne.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_ReadOne.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuDatei_ReadOne.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuDatei_ReadOne.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_ReadOne.ImageIndex = 0
        Me.mnuDatei_ReadOne.Index = 1
        Me.mnuDatei_ReadOne.MakeCheckedMenuItemIconTransparent = False
        Me.mnuDatei_ReadOne.MakeTransparentIcon = False
        Me.mnuDatei_ReadOne.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuDatei_ReadOne.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuDatei_ReadOne.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuDatei_ReadOne.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_ReadOne.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_ReadOne.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuDatei_ReadOne.OwnerDraw = True
        Me.mnuDatei_ReadOne.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuDatei_ReadOne.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuDatei_ReadOne.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuDatei_ReadOne.ShowBorderAroundMenuBar = False
        Me.mnuDatei_ReadOne.ShowHiliteOverSideBar = True
        Me.mnuDatei_ReadOne.ShowShadowUnderMenuBar = True
        Me.mnuDatei_ReadOne.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuDatei_ReadOne.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuDatei_ReadOne.Text = "Einzelkontoabfrage"
        '
        'MenuItem2
        '
        Me.MenuItem2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MenuItem2.CheckedImageIndex = 0
        Me.MenuItem2.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.MenuItem2.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem2.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.MenuItem2.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.FillMenuBarItem = False
        Me.MenuItem2.HighLightForeColor = System.Drawing.Color.Black
        Me.MenuItem2.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.MenuItem2.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem2.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem2.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.MenuItem2.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem2.ImageIndex = 0
        Me.MenuItem2.Index = 2
        Me.MenuItem2.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem2.MakeTransparentIcon = False
        Me.MenuItem2.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem2.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.MenuItem2.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem2.OwnerDraw = True
        Me.MenuItem2.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.MenuItem2.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.MenuItem2.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.MenuItem2.ShowBorderAroundMenuBar = False
        Me.MenuItem2.ShowHiliteOverSideBar = True
        Me.MenuItem2.ShowShadowUnderMenuBar = True
        Me.MenuItem2.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem2.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.MenuItem2.Text = "-"
        '
        'mnuDatei_Del
        '
        Me.mnuDatei_Del.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_Del.CheckedImageIndex = 0
        Me.mnuDatei_Del.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Del.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Del.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuDatei_Del.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_Del.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuDatei_Del.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Del.FillMenuBarItem = False
        Me.mnuDatei_Del.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuDatei_Del.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuDatei_Del.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_Del.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuDatei_Del.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuDatei_Del.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_Del.ImageIndex = 0
        Me.mnuDatei_Del.Index = 3
        Me.mnuDatei_Del.MakeCheckedMenuItemIconTransparent = False
        Me.mnuDatei_Del.MakeTransparentIcon = False
        Me.mnuDatei_Del.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuDatei_Del.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Del.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuDatei_Del.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Del.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Del.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuDatei_Del.OwnerDraw = True
        Me.mnuDatei_Del.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuDatei_Del.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuDatei_Del.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuDatei_Del.ShowBorderAroundMenuBar = False
        Me.mnuDatei_Del.ShowHiliteOverSideBar = True
        Me.mnuDatei_Del.ShowShadowUnderMenuBar = True
        Me.mnuDatei_Del.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuDatei_Del.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuDatei_Del.Text = "Markierte E-Mails löschen"
        '
        'mnuDatei_Client
        '
        Me.mnuDatei_Client.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_Client.CheckedImageIndex = 0
        Me.mnuDatei_Client.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Client.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Client.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuDatei_Client.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_Client.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuDatei_Client.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Client.FillMenuBarItem = False
        Me.mnuDatei_Client.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuDatei_Client.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuDatei_Client.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_Client.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuDatei_Client.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuDatei_Client.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_Client.ImageIndex = 0
        Me.mnuDatei_Client.Index = 4
        Me.mnuDatei_Client.MakeCheckedMenuItemIconTransparent = False
        Me.mnuDatei_Client.MakeTransparentIcon = False
        Me.mnuDatei_Client.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuDatei_Client.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Client.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuDatei_Client.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Client.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Client.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuDatei_Client.OwnerDraw = True
        Me.mnuDatei_Client.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuDatei_Client.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuDatei_Client.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuDatei_Client.ShowBorderAroundMenuBar = False
        Me.mnuDatei_Client.ShowHiliteOverSideBar = True
        Me.mnuDatei_Client.ShowShadowUnderMenuBar = True
        Me.mnuDatei_Client.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuDatei_Client.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuDatei_Client.Text = "Standard E-Mail Programm öffnen"
        '
        'zzmnu_1
        '
        Me.zzmnu_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.zzmnu_1.CheckedImageIndex = 0
        Me.zzmnu_1.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.zzmnu_1.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.zzmnu_1.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.zzmnu_1.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.zzmnu_1.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.zzmnu_1.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.zzmnu_1.FillMenuBarItem = False
        Me.zzmnu_1.HighLightForeColor = System.Drawing.Color.Black
        Me.zzmnu_1.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.zzmnu_1.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.zzmnu_1.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.zzmnu_1.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.zzmnu_1.IconShadowColor = System.Drawing.Color.Gray
        Me.zzmnu_1.ImageIndex = 0
        Me.zzmnu_1.Index = 5
        Me.zzmnu_1.MakeCheckedMenuItemIconTransparent = False
        Me.zzmnu_1.MakeTransparentIcon = False
        Me.zzmnu_1.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.zzmnu_1.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.zzmnu_1.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.zzmnu_1.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.zzmnu_1.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.zzmnu_1.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.zzmnu_1.OwnerDraw = True
        Me.zzmnu_1.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.zzmnu_1.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.zzmnu_1.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.zzmnu_1.ShowBorderAroundMenuBar = False
        Me.zzmnu_1.ShowHiliteOverSideBar = True
        Me.zzmnu_1.ShowShadowUnderMenuBar = True
        Me.zzmnu_1.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.zzmnu_1.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.zzmnu_1.Text = "-"
        '
        'mnuDatei_Exit
        '
        Me.mnuDatei_Exit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_Exit.CheckedImageIndex = 0
        Me.mnuDatei_Exit.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Exit.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Exit.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuDatei_Exit.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_Exit.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuDatei_Exit.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Exit.FillMenuBarItem = False
        Me.mnuDatei_Exit.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuDatei_Exit.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuDatei_Exit.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_Exit.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuDatei_Exit.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuDatei_Exit.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_Exit.ImageIndex = 0
        Me.mnuDatei_Exit.Index = 6
        Me.mnuDatei_Exit.MakeCheckedMenuItemIconTransparent = False
        Me.mnuDatei_Exit.MakeTransparentIcon = False
        Me.mnuDatei_Exit.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuDatei_Exit.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Exit.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuDatei_Exit.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Exit.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Exit.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuDatei_Exit.OwnerDraw = True
        Me.mnuDatei_Exit.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuDatei_Exit.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuDatei_Exit.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuDatei_Exit.ShowBorderAroundMenuBar = False
        Me.mnuDatei_Exit.ShowHiliteOverSideBar = True
        Me.mnuDatei_Exit.ShowShadowUnderMenuBar = True
        Me.mnuDatei_Exit.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuDatei_Exit.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuDatei_Exit.Text = "Programm beenden"
        '
        'zzmnu_2
        '
        Me.zzmnu_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.zzmnu_2.CheckedImageIndex = 0
        Me.zzmnu_2.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.zzmnu_2.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.zzmnu_2.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.zzmnu_2.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.zzmnu_2.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.zzmnu_2.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.zzmnu_2.FillMenuBarItem = False
        Me.zzmnu_2.HighLightForeColor = System.Drawing.Color.Black
        Me.zzmnu_2.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.zzmnu_2.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.zzmnu_2.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.zzmnu_2.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.zzmnu_2.IconShadowColor = System.Drawing.Color.Gray
        Me.zzmnu_2.ImageIndex = 0
        Me.zzmnu_2.Index = 7
        Me.zzmnu_2.MakeCheckedMenuItemIconTransparent = False
        Me.zzmnu_2.MakeTransparentIcon = False
        Me.zzmnu_2.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.zzmnu_2.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.zzmnu_2.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.zzmnu_2.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.zzmnu_2.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.zzmnu_2.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.zzmnu_2.OwnerDraw = True
        Me.zzmnu_2.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.zzmnu_2.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.zzmnu_2.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.zzmnu_2.ShowBorderAroundMenuBar = False
        Me.zzmnu_2.ShowHiliteOverSideBar = True
        Me.zzmnu_2.ShowShadowUnderMenuBar = True
        Me.zzmnu_2.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.zzmnu_2.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.zzmnu_2.Text = "-"
        '
        'mnuDatei_Close
        '
        Me.mnuDatei_Close.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_Close.CheckedImageIndex = 0
        Me.mnuDatei_Close.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Close.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Close.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuDatei_Close.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_Close.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuDatei_Close.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuDatei_Close.FillMenuBarItem = False
        Me.mnuDatei_Close.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuDatei_Close.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuDatei_Close.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuDatei_Close.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuDatei_Close.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuDatei_Close.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuDatei_Close.ImageIndex = 0
        Me.mnuDatei_Close.Index = 8
        Me.mnuDatei_Close.MakeCheckedMenuItemIconTransparent = False
        Me.mnuDatei_Close.MakeTransparentIcon = False
        Me.mnuDatei_Close.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuDatei_Close.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Close.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuDatei_Close.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Close.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuDatei_Close.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuDatei_Close.OwnerDraw = True
        Me.mnuDatei_Close.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuDatei_Close.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuDatei_Close.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuDatei_Close.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.mnuDatei_Close.ShowBorderAroundMenuBar = False
        Me.mnuDatei_Close.ShowHiliteOverSideBar = True
        Me.mnuDatei_Close.ShowShadowUnderMenuBar = True
        Me.mnuDatei_Close.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuDatei_Close.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuDatei_Close.Text = "Fenster schließen"
        '
        'mnuMain_Edit
        '
        Me.mnuMain_Edit.CheckedImageIndex = 0
        Me.mnuMain_Edit.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Edit.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Edit.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuMain_Edit.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuMain_Edit.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuMain_Edit.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Edit.FillMenuBarItem = False
        Me.mnuMain_Edit.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuMain_Edit.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuMain_Edit.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuMain_Edit.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuMain_Edit.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuMain_Edit.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuMain_Edit.ImageIndex = 0
        Me.mnuMain_Edit.Index = 1
        Me.mnuMain_Edit.MakeCheckedMenuItemIconTransparent = False
        Me.mnuMain_Edit.MakeTransparentIcon = False
        Me.mnuMain_Edit.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuMain_Edit.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuMain_Edit.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuMain_Edit.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuMain_Edit.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuMain_Edit.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuMain_Edit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEdit_Del, Me.mnuEdit_Subject, Me.mnuEdit_From, Me.mnuEdit_White, Me.mnuEdit_View, Me.zzmnu_3, Me.mnuEdit_Role})
        Me.mnuMain_Edit.OwnerDraw = True
        Me.mnuMain_Edit.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuMain_Edit.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuMain_Edit.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuMain_Edit.ShowBorderAroundMenuBar = False
        Me.mnuMain_Edit.ShowHiliteOverSideBar = True
        Me.mnuMain_Edit.ShowShadowUnderMenuBar = True
        Me.mnuMain_Edit.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMain_Edit.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuMain_Edit.Text = "&Bearbeiten"
        '
        'mnuEdit_Del
        '
        Me.mnuEdit_Del.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_Del.CheckedImageIndex = 0
        Me.mnuEdit_Del.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_Del.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_Del.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuEdit_Del.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_Del.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuEdit_Del.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_Del.FillMenuBarItem = False
        Me.mnuEdit_Del.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuEdit_Del.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuEdit_Del.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_Del.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuEdit_Del.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuEdit_Del.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_Del.ImageIndex = 0
        Me.mnuEdit_Del.Index = 0
        Me.mnuEdit_Del.MakeCheckedMenuItemIconTransparent = False
        Me.mnuEdit_Del.MakeTransparentIcon = False
        Me.mnuEdit_Del.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuEdit_Del.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuEdit_Del.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuEdit_Del.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_Del.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_Del.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuEdit_Del.OwnerDraw = True
        Me.mnuEdit_Del.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuEdit_Del.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuEdit_Del.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuEdit_Del.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.mnuEdit_Del.ShowBorderAroundMenuBar = False
        Me.mnuEdit_Del.ShowHiliteOverSideBar = True
        Me.mnuEdit_Del.ShowShadowUnderMenuBar = True
        Me.mnuEdit_Del.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuEdit_Del.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuEdit_Del.Text = "Löschmarkierung setzen                        "
        '
        'mnuEdit_Subject
        '
        Me.mnuEdit_Subject.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_Subject.CheckedImageIndex = 0
        Me.mnuEdit_Subject.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_Subject.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_Subject.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuEdit_Subject.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_Subject.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuEdit_Subject.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_Subject.FillMenuBarItem = False
        Me.mnuEdit_Subject.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuEdit_Subject.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuEdit_Subject.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_Subject.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuEdit_Subject.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuEdit_Subject.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_Subject.ImageIndex = 0
        Me.mnuEdit_Subject.Index = 1
        Me.mnuEdit_Subject.MakeCheckedMenuItemIconTransparent = False
        Me.mnuEdit_Subject.MakeTransparentIcon = False
        Me.mnuEdit_Subject.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuEdit_Subject.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuEdit_Subject.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuEdit_Subject.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_Subject.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_Subject.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuEdit_Subject.OwnerDraw = True
        Me.mnuEdit_Subject.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuEdit_Subject.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuEdit_Subject.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuEdit_Subject.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.mnuEdit_Subject.ShowBorderAroundMenuBar = False
        Me.mnuEdit_Subject.ShowHiliteOverSideBar = True
        Me.mnuEdit_Subject.ShowShadowUnderMenuBar = True
        Me.mnuEdit_Subject.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuEdit_Subject.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuEdit_Subject.Text = "Betreff in Spamliste "
        '
        'mnuEdit_From
        '
        Me.mnuEdit_From.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_From.CheckedImageIndex = 0
        Me.mnuEdit_From.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_From.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_From.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuEdit_From.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_From.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuEdit_From.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_From.FillMenuBarItem = False
        Me.mnuEdit_From.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuEdit_From.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuEdit_From.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_From.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuEdit_From.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuEdit_From.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_From.ImageIndex = 0
        Me.mnuEdit_From.Index = 2
        Me.mnuEdit_From.MakeCheckedMenuItemIconTransparent = False
        Me.mnuEdit_From.MakeTransparentIcon = False
        Me.mnuEdit_From.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuEdit_From.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuEdit_From.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuEdit_From.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_From.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_From.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuEdit_From.OwnerDraw = True
        Me.mnuEdit_From.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuEdit_From.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuEdit_From.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuEdit_From.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.mnuEdit_From.ShowBorderAroundMenuBar = False
        Me.mnuEdit_From.ShowHiliteOverSideBar = True
        Me.mnuEdit_From.ShowShadowUnderMenuBar = True
        Me.mnuEdit_From.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuEdit_From.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuEdit_From.Text = "Absenderin Spamliste"
        '
        'mnuEdit_White
        '
        Me.mnuEdit_White.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_White.CheckedImageIndex = 0
        Me.mnuEdit_White.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_White.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_White.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuEdit_White.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_White.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuEdit_White.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_White.FillMenuBarItem = False
        Me.mnuEdit_White.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuEdit_White.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuEdit_White.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_White.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuEdit_White.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuEdit_White.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_White.ImageIndex = 0
        Me.mnuEdit_White.Index = 3
        Me.mnuEdit_White.MakeCheckedMenuItemIconTransparent = False
        Me.mnuEdit_White.MakeTransparentIcon = False
        Me.mnuEdit_White.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuEdit_White.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuEdit_White.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuEdit_White.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_White.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_White.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuEdit_White.OwnerDraw = True
        Me.mnuEdit_White.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuEdit_White.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuEdit_White.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuEdit_White.ShowBorderAroundMenuBar = False
        Me.mnuEdit_White.ShowHiliteOverSideBar = True
        Me.mnuEdit_White.ShowShadowUnderMenuBar = True
        Me.mnuEdit_White.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuEdit_White.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuEdit_White.Text = "Absender in Freunde Liste"
        '
        'mnuEdit_View
        '
        Me.mnuEdit_View.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_View.CheckedImageIndex = 0
        Me.mnuEdit_View.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_View.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_View.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuEdit_View.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_View.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuEdit_View.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_View.FillMenuBarItem = False
        Me.mnuEdit_View.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuEdit_View.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuEdit_View.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_View.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuEdit_View.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuEdit_View.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_View.ImageIndex = 0
        Me.mnuEdit_View.Index = 4
        Me.mnuEdit_View.MakeCheckedMenuItemIconTransparent = False
        Me.mnuEdit_View.MakeTransparentIcon = False
        Me.mnuEdit_View.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuEdit_View.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuEdit_View.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuEdit_View.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_View.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_View.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuEdit_View.OwnerDraw = True
        Me.mnuEdit_View.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuEdit_View.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuEdit_View.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuEdit_View.ShowBorderAroundMenuBar = False
        Me.mnuEdit_View.ShowHiliteOverSideBar = True
        Me.mnuEdit_View.ShowShadowUnderMenuBar = True
        Me.mnuEdit_View.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuEdit_View.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuEdit_View.Text = "den Mail Inhalt anzeigen"
        '
        'zzmnu_3
        '
        Me.zzmnu_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.zzmnu_3.CheckedImageIndex = 0
        Me.zzmnu_3.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.zzmnu_3.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.zzmnu_3.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.zzmnu_3.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.zzmnu_3.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.zzmnu_3.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.zzmnu_3.FillMenuBarItem = False
        Me.zzmnu_3.HighLightForeColor = System.Drawing.Color.Black
        Me.zzmnu_3.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.zzmnu_3.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.zzmnu_3.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.zzmnu_3.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.zzmnu_3.IconShadowColor = System.Drawing.Color.Gray
        Me.zzmnu_3.ImageIndex = 0
        Me.zzmnu_3.Index = 5
        Me.zzmnu_3.MakeCheckedMenuItemIconTransparent = False
        Me.zzmnu_3.MakeTransparentIcon = False
        Me.zzmnu_3.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.zzmnu_3.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.zzmnu_3.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.zzmnu_3.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.zzmnu_3.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.zzmnu_3.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.zzmnu_3.OwnerDraw = True
        Me.zzmnu_3.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.zzmnu_3.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.zzmnu_3.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.zzmnu_3.ShowBorderAroundMenuBar = False
        Me.zzmnu_3.ShowHiliteOverSideBar = True
        Me.zzmnu_3.ShowShadowUnderMenuBar = True
        Me.zzmnu_3.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.zzmnu_3.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.zzmnu_3.Text = "-"
        '
        'mnuEdit_Role
        '
        Me.mnuEdit_Role.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_Role.CheckedImageIndex = 0
        Me.mnuEdit_Role.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_Role.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_Role.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuEdit_Role.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_Role.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuEdit_Role.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuEdit_Role.FillMenuBarItem = False
        Me.mnuEdit_Role.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuEdit_Role.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuEdit_Role.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuEdit_Role.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuEdit_Role.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuEdit_Role.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuEdit_Role.ImageIndex = 0
        Me.mnuEdit_Role.Index = 6
        Me.mnuEdit_Role.MakeCheckedMenuItemIconTransparent = False
        Me.mnuEdit_Role.MakeTransparentIcon = False
        Me.mnuEdit_Role.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuEdit_Role.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuEdit_Role.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuEdit_Role.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_Role.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuEdit_Role.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuEdit_Role.OwnerDraw = True
        Me.mnuEdit_Role.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuEdit_Role.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuEdit_Role.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuEdit_Role.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.mnuEdit_Role.ShowBorderAroundMenuBar = False
        Me.mnuEdit_Role.ShowHiliteOverSideBar = True
        Me.mnuEdit_Role.ShowShadowUnderMenuBar = True
        Me.mnuEdit_Role.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuEdit_Role.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuEdit_Role.Text = "Warum Spamverdacht?"
        '
        'mnuMain_View
        '
        Me.mnuMain_View.CheckedImageIndex = 0
        Me.mnuMain_View.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuMain_View.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuMain_View.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuMain_View.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuMain_View.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuMain_View.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuMain_View.FillMenuBarItem = False
        Me.mnuMain_View.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuMain_View.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuMain_View.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuMain_View.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuMain_View.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuMain_View.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuMain_View.ImageIndex = 0
        Me.mnuMain_View.Index = 2
        Me.mnuMain_View.MakeCheckedMenuItemIconTransparent = False
        Me.mnuMain_View.MakeTransparentIcon = False
        Me.mnuMain_View.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuMain_View.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuMain_View.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuMain_View.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuMain_View.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuMain_View.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuMain_View.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuView_All, Me.mnuView_OK, Me.mnuView_Del, Me.mnuView_Spam, Me.MenuItem1, Me.mnuView_Bereich, Me.mnuView_Status, Me.mnuView_Tipps})
        Me.mnuMain_View.OwnerDraw = True
        Me.mnuMain_View.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuMain_View.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuMain_View.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuMain_View.ShowBorderAroundMenuBar = False
        Me.mnuMain_View.ShowHiliteOverSideBar = True
        Me.mnuMain_View.ShowShadowUnderMenuBar = True
        Me.mnuMain_View.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMain_View.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuMain_View.Text = "&Ansicht"
        '
        'mnuView_All
        '
        Me.mnuView_All.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuView_All.CheckedImageIndex = 0
        Me.mnuView_All.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuView_All.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuView_All.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuView_All.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_All.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuView_All.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuView_All.FillMenuBarItem = False
        Me.mnuView_All.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuView_All.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuView_All.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuView_All.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuView_All.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuView_All.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_All.ImageIndex = 0
        Me.mnuView_All.Index = 0
        Me.mnuView_All.MakeCheckedMenuItemIconTransparent = False
        Me.mnuView_All.MakeTransparentIcon = False
        Me.mnuView_All.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuView_All.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuView_All.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuView_All.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuView_All.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuView_All.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuView_All.OwnerDraw = True
        Me.mnuView_All.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuView_All.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuView_All.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuView_All.Shortcut = System.Windows.Forms.Shortcut.F9
        Me.mnuView_All.ShowBorderAroundMenuBar = False
        Me.mnuView_All.ShowHiliteOverSideBar = True
        Me.mnuView_All.ShowShadowUnderMenuBar = True
        Me.mnuView_All.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuView_All.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuView_All.Text = "alle Mails anzeigen"
        '
        'mnuView_OK
        '
        Me.mnuView_OK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuView_OK.CheckedImageIndex = 0
        Me.mnuView_OK.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuView_OK.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuView_OK.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuView_OK.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_OK.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuView_OK.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuView_OK.FillMenuBarItem = False
        Me.mnuView_OK.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuView_OK.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuView_OK.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuView_OK.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuView_OK.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuView_OK.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_OK.ImageIndex = 0
        Me.mnuView_OK.Index = 1
        Me.mnuView_OK.MakeCheckedMenuItemIconTransparent = False
        Me.mnuView_OK.MakeTransparentIcon = False
        Me.mnuView_OK.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuView_OK.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuView_OK.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuView_OK.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuView_OK.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuView_OK.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuView_OK.OwnerDraw = True
        Me.mnuView_OK.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuView_OK.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuView_OK.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuView_OK.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.mnuView_OK.ShowBorderAroundMenuBar = False
        Me.mnuView_OK.ShowHiliteOverSideBar = True
        Me.mnuView_OK.ShowShadowUnderMenuBar = True
        Me.mnuView_OK.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuView_OK.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuView_OK.Text = "alle erwünschen Mail anzeigen"
        '
        'mnuView_Del
        '
        Me.mnuView_Del.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuView_Del.CheckedImageIndex = 0
        Me.mnuView_Del.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuView_Del.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuView_Del.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuView_Del.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_Del.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuView_Del.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuView_Del.FillMenuBarItem = False
        Me.mnuView_Del.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuView_Del.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuView_Del.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuView_Del.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuView_Del.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuView_Del.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_Del.ImageIndex = 0
        Me.mnuView_Del.Index = 2
        Me.mnuView_Del.MakeCheckedMenuItemIconTransparent = False
        Me.mnuView_Del.MakeTransparentIcon = False
        Me.mnuView_Del.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuView_Del.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuView_Del.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuView_Del.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuView_Del.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuView_Del.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuView_Del.OwnerDraw = True
        Me.mnuView_Del.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuView_Del.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuView_Del.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuView_Del.Shortcut = System.Windows.Forms.Shortcut.F11
        Me.mnuView_Del.ShowBorderAroundMenuBar = False
        Me.mnuView_Del.ShowHiliteOverSideBar = True
        Me.mnuView_Del.ShowShadowUnderMenuBar = True
        Me.mnuView_Del.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuView_Del.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuView_Del.Text = "zum Löschen markierte anzeigen "
        '
        'mnuView_Spam
        '
        Me.mnuView_Spam.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuView_Spam.CheckedImageIndex = 0
        Me.mnuView_Spam.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuView_Spam.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuView_Spam.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuView_Spam.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_Spam.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuView_Spam.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuView_Spam.FillMenuBarItem = False
        Me.mnuView_Spam.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuView_Spam.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuView_Spam.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuView_Spam.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuView_Spam.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuView_Spam.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_Spam.ImageIndex = 0
        Me.mnuView_Spam.Index = 3
        Me.mnuView_Spam.MakeCheckedMenuItemIconTransparent = False
        Me.mnuView_Spam.MakeTransparentIcon = False
        Me.mnuView_Spam.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuView_Spam.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuView_Spam.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuView_Spam.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuView_Spam.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuView_Spam.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuView_Spam.OwnerDraw = True
        Me.mnuView_Spam.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuView_Spam.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuView_Spam.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuView_Spam.Shortcut = System.Windows.Forms.Shortcut.F12
        Me.mnuView_Spam.ShowBorderAroundMenuBar = False
        Me.mnuView_Spam.ShowHiliteOverSideBar = True
        Me.mnuView_Spam.ShowShadowUnderMenuBar = True
        Me.mnuView_Spam.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuView_Spam.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuView_Spam.Text = "als Spam Markierte anzeigen"
        '
        'MenuItem1
        '
        Me.MenuItem1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MenuItem1.CheckedImageIndex = 0
        Me.MenuItem1.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem1.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem1.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.MenuItem1.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem1.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.MenuItem1.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem1.FillMenuBarItem = False
        Me.MenuItem1.HighLightForeColor = System.Drawing.Color.Black
        Me.MenuItem1.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.MenuItem1.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem1.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem1.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.MenuItem1.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem1.ImageIndex = 0
        Me.MenuItem1.Index = 4
        Me.MenuItem1.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem1.MakeTransparentIcon = False
        Me.MenuItem1.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem1.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem1.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.MenuItem1.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem1.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem1.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem1.OwnerDraw = True
        Me.MenuItem1.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.MenuItem1.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.MenuItem1.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.MenuItem1.ShowBorderAroundMenuBar = False
        Me.MenuItem1.ShowHiliteOverSideBar = True
        Me.MenuItem1.ShowShadowUnderMenuBar = True
        Me.MenuItem1.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem1.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.MenuItem1.Text = "-"
        '
        'mnuView_Bereich
        '
        Me.mnuView_Bereich.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuView_Bereich.CheckedImageIndex = 0
        Me.mnuView_Bereich.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuView_Bereich.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuView_Bereich.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuView_Bereich.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_Bereich.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuView_Bereich.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuView_Bereich.FillMenuBarItem = False
        Me.mnuView_Bereich.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuView_Bereich.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuView_Bereich.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuView_Bereich.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuView_Bereich.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuView_Bereich.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_Bereich.ImageIndex = 0
        Me.mnuView_Bereich.Index = 5
        Me.mnuView_Bereich.MakeCheckedMenuItemIconTransparent = False
        Me.mnuView_Bereich.MakeTransparentIcon = False
        Me.mnuView_Bereich.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuView_Bereich.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuView_Bereich.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuView_Bereich.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuView_Bereich.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuView_Bereich.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuView_Bereich.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuView_BereichRechts, Me.mnuView_BereichLinks, Me.mnuView_BereichAus})
        Me.mnuView_Bereich.OwnerDraw = True
        Me.mnuView_Bereich.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuView_Bereich.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuView_Bereich.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuView_Bereich.ShowBorderAroundMenuBar = False
        Me.mnuView_Bereich.ShowHiliteOverSideBar = True
        Me.mnuView_Bereich.ShowShadowUnderMenuBar = True
        Me.mnuView_Bereich.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuView_Bereich.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuView_Bereich.Text = "Aufgabenbereich anzeigen"
        '
        'mnuView_BereichRechts
        '
        Me.mnuView_BereichRechts.CheckedImageIndex = 0
        Me.mnuView_BereichRechts.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuView_BereichRechts.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuView_BereichRechts.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuView_BereichRechts.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_BereichRechts.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuView_BereichRechts.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuView_BereichRechts.FillMenuBarItem = False
        Me.mnuView_BereichRechts.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuView_BereichRechts.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuView_BereichRechts.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuView_BereichRechts.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuView_BereichRechts.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuView_BereichRechts.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_BereichRechts.ImageIndex = 0
        Me.mnuView_BereichRechts.Index = 0
        Me.mnuView_BereichRechts.MakeCheckedMenuItemIconTransparent = False
        Me.mnuView_BereichRechts.MakeTransparentIcon = False
        Me.mnuView_BereichRechts.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuView_BereichRechts.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuView_BereichRechts.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuView_BereichRechts.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuView_BereichRechts.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuView_BereichRechts.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuView_BereichRechts.OwnerDraw = True
        Me.mnuView_BereichRechts.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuView_BereichRechts.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuView_BereichRechts.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuView_BereichRechts.ShowBorderAroundMenuBar = False
        Me.mnuView_BereichRechts.ShowHiliteOverSideBar = True
        Me.mnuView_BereichRechts.ShowShadowUnderMenuBar = True
        Me.mnuView_BereichRechts.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuView_BereichRechts.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuView_BereichRechts.Text = "Rechts"
        '
        'mnuView_BereichLinks
        '
        Me.mnuView_BereichLinks.CheckedImageIndex = 0
        Me.mnuView_BereichLinks.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuView_BereichLinks.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuView_BereichLinks.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuView_BereichLinks.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_BereichLinks.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuView_BereichLinks.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuView_BereichLinks.FillMenuBarItem = False
        Me.mnuView_BereichLinks.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuView_BereichLinks.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuView_BereichLinks.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuView_BereichLinks.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuView_BereichLinks.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuView_BereichLinks.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_BereichLinks.ImageIndex = 0
        Me.mnuView_BereichLinks.Index = 1
        Me.mnuView_BereichLinks.MakeCheckedMenuItemIconTransparent = False
        Me.mnuView_BereichLinks.MakeTransparentIcon = False
        Me.mnuView_BereichLinks.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuView_BereichLinks.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuView_BereichLinks.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuView_BereichLinks.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuView_BereichLinks.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuView_BereichLinks.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuView_BereichLinks.OwnerDraw = True
        Me.mnuView_BereichLinks.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuView_BereichLinks.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuView_BereichLinks.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuView_BereichLinks.ShowBorderAroundMenuBar = False
        Me.mnuView_BereichLinks.ShowHiliteOverSideBar = True
        Me.mnuView_BereichLinks.ShowShadowUnderMenuBar = True
        Me.mnuView_BereichLinks.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuView_BereichLinks.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuView_BereichLinks.Text = "Links"
        '
        'mnuView_BereichAus
        '
        Me.mnuView_BereichAus.CheckedImageIndex = 0
        Me.mnuView_BereichAus.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuView_BereichAus.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuView_BereichAus.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuView_BereichAus.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_BereichAus.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuView_BereichAus.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuView_BereichAus.FillMenuBarItem = False
        Me.mnuView_BereichAus.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuView_BereichAus.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuView_BereichAus.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuView_BereichAus.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuView_BereichAus.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuView_BereichAus.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_BereichAus.ImageIndex = 0
        Me.mnuView_BereichAus.Index = 2
        Me.mnuView_BereichAus.MakeCheckedMenuItemIconTransparent = False
        Me.mnuView_BereichAus.MakeTransparentIcon = False
        Me.mnuView_BereichAus.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuView_BereichAus.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuView_BereichAus.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuView_BereichAus.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuView_BereichAus.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuView_BereichAus.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuView_BereichAus.OwnerDraw = True
        Me.mnuView_BereichAus.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuView_BereichAus.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuView_BereichAus.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuView_BereichAus.ShowBorderAroundMenuBar = False
        Me.mnuView_BereichAus.ShowHiliteOverSideBar = True
        Me.mnuView_BereichAus.ShowShadowUnderMenuBar = True
        Me.mnuView_BereichAus.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuView_BereichAus.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuView_BereichAus.Text = "gar nicht"
        '
        'mnuView_Status
        '
        Me.mnuView_Status.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuView_Status.Checked = True
        Me.mnuView_Status.CheckedImageIndex = 0
        Me.mnuView_Status.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuView_Status.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuView_Status.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuView_Status.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_Status.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuView_Status.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuView_Status.FillMenuBarItem = False
        Me.mnuView_Status.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuView_Status.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuView_Status.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuView_Status.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuView_Status.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuView_Status.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_Status.ImageIndex = 0
        Me.mnuView_Status.Index = 6
        Me.mnuView_Status.MakeCheckedMenuItemIconTransparent = False
        Me.mnuView_Status.MakeTransparentIcon = False
        Me.mnuView_Status.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuView_Status.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuView_Status.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuView_Status.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuView_Status.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuView_Status.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuView_Status.OwnerDraw = True
        Me.mnuView_Status.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuView_Status.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuView_Status.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuView_Status.ShowBorderAroundMenuBar = False
        Me.mnuView_Status.ShowHiliteOverSideBar = True
        Me.mnuView_Status.ShowShadowUnderMenuBar = True
        Me.mnuView_Status.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuView_Status.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuView_Status.Text = "Statusleiste anzeigen"
        '
        'mnuView_Tipps
        '
        Me.mnuView_Tipps.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuView_Tipps.Checked = True
        Me.mnuView_Tipps.CheckedImageIndex = 0
        Me.mnuView_Tipps.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuView_Tipps.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuView_Tipps.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuView_Tipps.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_Tipps.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuView_Tipps.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuView_Tipps.FillMenuBarItem = False
        Me.mnuView_Tipps.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuView_Tipps.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuView_Tipps.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuView_Tipps.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuView_Tipps.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuView_Tipps.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuView_Tipps.ImageIndex = 0
        Me.mnuView_Tipps.Index = 7
        Me.mnuView_Tipps.MakeCheckedMenuItemIconTransparent = False
        Me.mnuView_Tipps.MakeTransparentIcon = False
        Me.mnuView_Tipps.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuView_Tipps.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuView_Tipps.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuView_Tipps.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuView_Tipps.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuView_Tipps.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuView_Tipps.OwnerDraw = True
        Me.mnuView_Tipps.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuView_Tipps.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuView_Tipps.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuView_Tipps.ShowBorderAroundMenuBar = False
        Me.mnuView_Tipps.ShowHiliteOverSideBar = True
        Me.mnuView_Tipps.ShowShadowUnderMenuBar = True
        Me.mnuView_Tipps.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuView_Tipps.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuView_Tipps.Text = "Tipps und Hilfe Leiste anzeigen"
        '
        'mnuMain_Extras
        '
        Me.mnuMain_Extras.CheckedImageIndex = 0
        Me.mnuMain_Extras.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Extras.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Extras.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuMain_Extras.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuMain_Extras.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuMain_Extras.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Extras.FillMenuBarItem = False
        Me.mnuMain_Extras.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuMain_Extras.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuMain_Extras.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuMain_Extras.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuMain_Extras.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuMain_Extras.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuMain_Extras.ImageIndex = 0
        Me.mnuMain_Extras.Index = 3
        Me.mnuMain_Extras.MakeCheckedMenuItemIconTransparent = False
        Me.mnuMain_Extras.MakeTransparentIcon = False
        Me.mnuMain_Extras.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuMain_Extras.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuMain_Extras.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuMain_Extras.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuMain_Extras.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuMain_Extras.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuMain_Extras.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExtras_SpamTest, Me.mnuExtras_ListClear, Me.zzmnu_4, Me.mnuExtras_Option})
        Me.mnuMain_Extras.OwnerDraw = True
        Me.mnuMain_Extras.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuMain_Extras.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuMain_Extras.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuMain_Extras.ShowBorderAroundMenuBar = False
        Me.mnuMain_Extras.ShowHiliteOverSideBar = True
        Me.mnuMain_Extras.ShowShadowUnderMenuBar = True
        Me.mnuMain_Extras.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMain_Extras.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuMain_Extras.Text = "&Extras"
        '
        'mnuExtras_SpamTest
        '
        Me.mnuExtras_SpamTest.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuExtras_SpamTest.CheckedImageIndex = 0
        Me.mnuExtras_SpamTest.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuExtras_SpamTest.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuExtras_SpamTest.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuExtras_SpamTest.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuExtras_SpamTest.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuExtras_SpamTest.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuExtras_SpamTest.FillMenuBarItem = False
        Me.mnuExtras_SpamTest.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuExtras_SpamTest.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuExtras_SpamTest.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuExtras_SpamTest.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuExtras_SpamTest.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuExtras_SpamTest.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuExtras_SpamTest.ImageIndex = 0
        Me.mnuExtras_SpamTest.Index = 0
        Me.mnuExtras_SpamTest.MakeCheckedMenuItemIconTransparent = False
        Me.mnuExtras_SpamTest.MakeTransparentIcon = False
        Me.mnuExtras_SpamTest.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuExtras_SpamTest.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuExtras_SpamTest.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuExtras_SpamTest.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuExtras_SpamTest.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuExtras_SpamTest.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuExtras_SpamTest.OwnerDraw = True
        Me.mnuExtras_SpamTest.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuExtras_SpamTest.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuExtras_SpamTest.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuExtras_SpamTest.ShowBorderAroundMenuBar = False
        Me.mnuExtras_SpamTest.ShowHiliteOverSideBar = True
        Me.mnuExtras_SpamTest.ShowShadowUnderMenuBar = True
        Me.mnuExtras_SpamTest.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuExtras_SpamTest.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuExtras_SpamTest.Text = "Spamtest neu starten"
        '
        'mnuExtras_ListClear
        '
        Me.mnuExtras_ListClear.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuExtras_ListClear.CheckedImageIndex = 0
        Me.mnuExtras_ListClear.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuExtras_ListClear.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuExtras_ListClear.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuExtras_ListClear.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuExtras_ListClear.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuExtras_ListClear.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuExtras_ListClear.FillMenuBarItem = False
        Me.mnuExtras_ListClear.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuExtras_ListClear.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuExtras_ListClear.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuExtras_ListClear.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuExtras_ListClear.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuExtras_ListClear.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuExtras_ListClear.ImageIndex = 0
        Me.mnuExtras_ListClear.Index = 1
        Me.mnuExtras_ListClear.MakeCheckedMenuItemIconTransparent = False
        Me.mnuExtras_ListClear.MakeTransparentIcon = False
        Me.mnuExtras_ListClear.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuExtras_ListClear.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuExtras_ListClear.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuExtras_ListClear.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuExtras_ListClear.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuExtras_ListClear.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuExtras_ListClear.OwnerDraw = True
        Me.mnuExtras_ListClear.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuExtras_ListClear.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuExtras_ListClear.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuExtras_ListClear.ShowBorderAroundMenuBar = False
        Me.mnuExtras_ListClear.ShowHiliteOverSideBar = True
        Me.mnuExtras_ListClear.ShowShadowUnderMenuBar = True
        Me.mnuExtras_ListClear.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuExtras_ListClear.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuExtras_ListClear.Text = "Liste zurücksetzen"
        '
        'zzmnu_4
        '
        Me.zzmnu_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.zzmnu_4.CheckedImageIndex = 0
        Me.zzmnu_4.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.zzmnu_4.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.zzmnu_4.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.zzmnu_4.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.zzmnu_4.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.zzmnu_4.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.zzmnu_4.FillMenuBarItem = False
        Me.zzmnu_4.HighLightForeColor = System.Drawing.Color.Black
        Me.zzmnu_4.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.zzmnu_4.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.zzmnu_4.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.zzmnu_4.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.zzmnu_4.IconShadowColor = System.Drawing.Color.Gray
        Me.zzmnu_4.ImageIndex = 0
        Me.zzmnu_4.Index = 2
        Me.zzmnu_4.MakeCheckedMenuItemIconTransparent = False
        Me.zzmnu_4.MakeTransparentIcon = False
        Me.zzmnu_4.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.zzmnu_4.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.zzmnu_4.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.zzmnu_4.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.zzmnu_4.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.zzmnu_4.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.zzmnu_4.OwnerDraw = True
        Me.zzmnu_4.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.zzmnu_4.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.zzmnu_4.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.zzmnu_4.ShowBorderAroundMenuBar = False
        Me.zzmnu_4.ShowHiliteOverSideBar = True
        Me.zzmnu_4.ShowShadowUnderMenuBar = True
        Me.zzmnu_4.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.zzmnu_4.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.zzmnu_4.Text = "-"
        '
        'mnuExtras_Option
        '
        Me.mnuExtras_Option.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuExtras_Option.CheckedImageIndex = 0
        Me.mnuExtras_Option.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuExtras_Option.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuExtras_Option.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuExtras_Option.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuExtras_Option.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuExtras_Option.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuExtras_Option.FillMenuBarItem = False
        Me.mnuExtras_Option.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuExtras_Option.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuExtras_Option.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuExtras_Option.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuExtras_Option.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuExtras_Option.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuExtras_Option.ImageIndex = 0
        Me.mnuExtras_Option.Index = 3
        Me.mnuExtras_Option.MakeCheckedMenuItemIconTransparent = False
        Me.mnuExtras_Option.MakeTransparentIcon = False
        Me.mnuExtras_Option.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuExtras_Option.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuExtras_Option.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuExtras_Option.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuExtras_Option.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuExtras_Option.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuExtras_Option.OwnerDraw = True
        Me.mnuExtras_Option.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuExtras_Option.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuExtras_Option.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuExtras_Option.ShowBorderAroundMenuBar = False
        Me.mnuExtras_Option.ShowHiliteOverSideBar = True
        Me.mnuExtras_Option.ShowShadowUnderMenuBar = True
        Me.mnuExtras_Option.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuExtras_Option.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuExtras_Option.Text = "Einstellungen"
        '
        'mnuMain_Help
        '
        Me.mnuMain_Help.CheckedImageIndex = 0
        Me.mnuMain_Help.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Help.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Help.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuMain_Help.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuMain_Help.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuMain_Help.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuMain_Help.FillMenuBarItem = False
        Me.mnuMain_Help.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuMain_Help.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuMain_Help.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuMain_Help.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuMain_Help.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuMain_Help.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuMain_Help.ImageIndex = 0
        Me.mnuMain_Help.Index = 4
        Me.mnuMain_Help.MakeCheckedMenuItemIconTransparent = False
        Me.mnuMain_Help.MakeTransparentIcon = False
        Me.mnuMain_Help.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuMain_Help.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuMain_Help.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuMain_Help.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuMain_Help.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuMain_Help.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuMain_Help.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp_Help, Me.mnuHelp_Info, Me.mnuHelp_Reg})
        Me.mnuMain_Help.OwnerDraw = True
        Me.mnuMain_Help.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuMain_Help.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuMain_Help.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuMain_Help.ShowBorderAroundMenuBar = False
        Me.mnuMain_Help.ShowHiliteOverSideBar = True
        Me.mnuMain_Help.ShowShadowUnderMenuBar = True
        Me.mnuMain_Help.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuMain_Help.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuMain_Help.Text = "&Information"
        '
        'mnuHelp_Help
        '
        Me.mnuHelp_Help.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuHelp_Help.CheckedImageIndex = 0
        Me.mnuHelp_Help.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuHelp_Help.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuHelp_Help.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuHelp_Help.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuHelp_Help.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuHelp_Help.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuHelp_Help.FillMenuBarItem = False
        Me.mnuHelp_Help.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuHelp_Help.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuHelp_Help.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuHelp_Help.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuHelp_Help.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuHelp_Help.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuHelp_Help.ImageIndex = 0
        Me.mnuHelp_Help.Index = 0
        Me.mnuHelp_Help.MakeCheckedMenuItemIconTransparent = False
        Me.mnuHelp_Help.MakeTransparentIcon = False
        Me.mnuHelp_Help.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuHelp_Help.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuHelp_Help.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuHelp_Help.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuHelp_Help.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuHelp_Help.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuHelp_Help.OwnerDraw = True
        Me.mnuHelp_Help.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuHelp_Help.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuHelp_Help.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuHelp_Help.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelp_Help.ShowBorderAroundMenuBar = False
        Me.mnuHelp_Help.ShowHiliteOverSideBar = True
        Me.mnuHelp_Help.ShowShadowUnderMenuBar = True
        Me.mnuHelp_Help.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuHelp_Help.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuHelp_Help.Text = "Bedienungsanleitung"
        '
        'mnuHelp_Info
        '
        Me.mnuHelp_Info.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuHelp_Info.CheckedImageIndex = 0
        Me.mnuHelp_Info.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuHelp_Info.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuHelp_Info.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuHelp_Info.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuHelp_Info.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuHelp_Info.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuHelp_Info.FillMenuBarItem = False
        Me.mnuHelp_Info.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuHelp_Info.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuHelp_Info.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuHelp_Info.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuHelp_Info.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuHelp_Info.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuHelp_Info.ImageIndex = 0
        Me.mnuHelp_Info.Index = 1
        Me.mnuHelp_Info.MakeCheckedMenuItemIconTransparent = False
        Me.mnuHelp_Info.MakeTransparentIcon = False
        Me.mnuHelp_Info.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuHelp_Info.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuHelp_Info.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuHelp_Info.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuHelp_Info.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuHelp_Info.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuHelp_Info.OwnerDraw = True
        Me.mnuHelp_Info.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuHelp_Info.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuHelp_Info.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuHelp_Info.ShowBorderAroundMenuBar = False
        Me.mnuHelp_Info.ShowHiliteOverSideBar = True
        Me.mnuHelp_Info.ShowShadowUnderMenuBar = True
        Me.mnuHelp_Info.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuHelp_Info.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuHelp_Info.Text = "Info"
        '
        'mnuHelp_Reg
        '
        Me.mnuHelp_Reg.CheckedImageIndex = 0
        Me.mnuHelp_Reg.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.mnuHelp_Reg.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.mnuHelp_Reg.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(197, Byte), CType(194, Byte), CType(184, Byte))
        Me.mnuHelp_Reg.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.mnuHelp_Reg.CheckedMenuItemStyle = syveTec.ucMenuItem.CheckedMenuStyles.LargeTickMark
        Me.mnuHelp_Reg.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.mnuHelp_Reg.FillMenuBarItem = False
        Me.mnuHelp_Reg.HighLightForeColor = System.Drawing.Color.Black
        Me.mnuHelp_Reg.HighLightScheme = syveTec.ucMenuItem.HighLightColorDrawStyle.MSWordStyle
        Me.mnuHelp_Reg.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.mnuHelp_Reg.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.mnuHelp_Reg.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.mnuHelp_Reg.IconShadowColor = System.Drawing.Color.Gray
        Me.mnuHelp_Reg.ImageIndex = 0
        Me.mnuHelp_Reg.Index = 2
        Me.mnuHelp_Reg.MakeCheckedMenuItemIconTransparent = False
        Me.mnuHelp_Reg.MakeTransparentIcon = False
        Me.mnuHelp_Reg.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.mnuHelp_Reg.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.mnuHelp_Reg.MenuBarItemFillingStyle = syveTec.ucMenuItem.MenuBarFillStyles.FillSolidColor
        Me.mnuHelp_Reg.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.mnuHelp_Reg.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.mnuHelp_Reg.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.mnuHelp_Reg.OwnerDraw = True
        Me.mnuHelp_Reg.PreDefinedHiLiteColors = syveTec.ucMenuItem.PreDefinedHighLightColors.OfficeXP
        Me.mnuHelp_Reg.PreDefinedHiLiteGradientColors = syveTec.ucMenuItem.PreDefinedGrHighLightColors.Red
        Me.mnuHelp_Reg.PreDefinedSideBarGradientColour = syveTec.ucMenuItem.PreDefinedSideBarGradientColors.DarkOffice
        Me.mnuHelp_Reg.ShowBorderAroundMenuBar = False
        Me.mnuHelp_Reg.ShowHiliteOverSideBar = True
        Me.mnuHelp_Reg.ShowShadowUnderMenuBar = True
        Me.mnuHelp_Reg.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.mnuHelp_Reg.SideBarStyle = syveTec.ucMenuItem.SideBarDrawStyle.FillSolidColor
        Me.mnuHelp_Reg.Text = "Registrierung"
        '
        'XPanderList1
        '
        Me.XPanderList1.AutoScroll = True
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.XPanderList1.BackColorDark = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.XPanderList1.BackColorLight = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.XPanderKonten)
        Me.XPanderList1.Controls.Add(Me.XPanderAufgaben)
        Me.XPanderList1.Controls.Add(Me.XPanderDetails)
        Me.XPanderList1.Dock = System.Windows.Forms.DockStyle.Right
        Me.XPanderList1.DockPadding.Bottom = 8
        Me.XPanderList1.DockPadding.Left = 4
        Me.XPanderList1.DockPadding.Right = 4
        Me.XPanderList1.DockPadding.Top = 4
        Me.XPanderList1.Location = New System.Drawing.Point(608, 44)
        Me.XPanderList1.Name = "XPanderList1"
        Me.XPanderList1.Size = New System.Drawing.Size(200, 412)
        Me.XPanderList1.TabIndex = 11
        '
        'XPanderKonten
        '
        Me.XPanderKonten.Animated = False
        Me.XPanderKonten.AnimationTime = 50
        Me.XPanderKonten.BackColor = System.Drawing.Color.Transparent
        Me.XPanderKonten.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPanderKonten.CanToggle = True
        Me.XPanderKonten.CaptionAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.XPanderKonten.CaptionFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XPanderKonten.CaptionHeight = 35
        Me.XPanderKonten.CaptionStyle = MainLibrary.XPander.CaptionStyleEnum.Angled
        Me.XPanderKonten.CaptionText = "Abfrage-Status"
        Me.XPanderKonten.ChevronStyle = MainLibrary.XPander.ChevronStyleEnum.Angled
        Me.XPanderKonten.CollapsedHighlightImage = CType(resources.GetObject("XPanderKonten.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPanderKonten.CollapsedImage = CType(resources.GetObject("XPanderKonten.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPanderKonten.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPanderKonten.DockPadding.Bottom = 3
        Me.XPanderKonten.DockPadding.Left = 6
        Me.XPanderKonten.DockPadding.Right = 6
        Me.XPanderKonten.DockPadding.Top = 36
        Me.XPanderKonten.ExpandedHighlightImage = CType(resources.GetObject("XPanderKonten.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPanderKonten.ExpandedImage = CType(resources.GetObject("XPanderKonten.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPanderKonten.Image = CType(resources.GetObject("XPanderKonten.Image"), System.Drawing.Image)
        Me.XPanderKonten.Location = New System.Drawing.Point(4, 120)
        Me.XPanderKonten.Name = "XPanderKonten"
        Me.XPanderKonten.ShowTooltips = True
        Me.XPanderKonten.Size = New System.Drawing.Size(192, 56)
        Me.XPanderKonten.TabIndex = 0
        Me.XPanderKonten.Tag = 0
        Me.XPanderKonten.TooltipText = Nothing
        '
        'XPanderAufgaben
        '
        Me.XPanderAufgaben.Animated = False
        Me.XPanderAufgaben.AnimationTime = 100
        Me.XPanderAufgaben.BackColor = System.Drawing.Color.Transparent
        Me.XPanderAufgaben.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPanderAufgaben.CanToggle = True
        Me.XPanderAufgaben.CaptionAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.XPanderAufgaben.CaptionFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XPanderAufgaben.CaptionHeight = 35
        Me.XPanderAufgaben.CaptionLeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.XPanderAufgaben.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.XPanderAufgaben.CaptionStyle = MainLibrary.XPander.CaptionStyleEnum.Angled
        Me.XPanderAufgaben.CaptionText = "Aufgaben"
        Me.XPanderAufgaben.CaptionTextColor = System.Drawing.Color.WhiteSmoke
        Me.XPanderAufgaben.CaptionTextHighlightColor = System.Drawing.Color.White
        Me.XPanderAufgaben.ChevronStyle = MainLibrary.XPander.ChevronStyleEnum.Angled
        Me.XPanderAufgaben.CollapsedHighlightImage = CType(resources.GetObject("XPanderAufgaben.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPanderAufgaben.CollapsedImage = CType(resources.GetObject("XPanderAufgaben.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPanderAufgaben.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPanderAufgaben.DockPadding.Bottom = 3
        Me.XPanderAufgaben.DockPadding.Left = 6
        Me.XPanderAufgaben.DockPadding.Right = 6
        Me.XPanderAufgaben.DockPadding.Top = 42
        Me.XPanderAufgaben.ExpandedHighlightImage = CType(resources.GetObject("XPanderAufgaben.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPanderAufgaben.ExpandedImage = CType(resources.GetObject("XPanderAufgaben.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPanderAufgaben.Image = CType(resources.GetObject("XPanderAufgaben.Image"), System.Drawing.Image)
        Me.XPanderAufgaben.Location = New System.Drawing.Point(4, 60)
        Me.XPanderAufgaben.Name = "XPanderAufgaben"
        Me.XPanderAufgaben.PaneBottomRightColor = System.Drawing.Color.WhiteSmoke
        Me.XPanderAufgaben.PaneTopLeftColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPanderAufgaben.ShowTooltips = False
        Me.XPanderAufgaben.Size = New System.Drawing.Size(192, 60)
        Me.XPanderAufgaben.TabIndex = 4
        Me.XPanderAufgaben.Tag = 1
        Me.XPanderAufgaben.TooltipText = Nothing
        Me.XPanderAufgaben.Visible = False
        '
        'XPanderDetails
        '
        Me.XPanderDetails.Animated = False
        Me.XPanderDetails.AnimationTime = 100
        Me.XPanderDetails.BackColor = System.Drawing.Color.Transparent
        Me.XPanderDetails.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPanderDetails.CanToggle = True
        Me.XPanderDetails.CaptionAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.XPanderDetails.CaptionFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XPanderDetails.CaptionHeight = 35
        Me.XPanderDetails.CaptionStyle = MainLibrary.XPander.CaptionStyleEnum.Angled
        Me.XPanderDetails.CaptionText = "Details"
        Me.XPanderDetails.ChevronStyle = MainLibrary.XPander.ChevronStyleEnum.Angled
        Me.XPanderDetails.CollapsedHighlightImage = CType(resources.GetObject("XPanderDetails.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPanderDetails.CollapsedImage = CType(resources.GetObject("XPanderDetails.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPanderDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPanderDetails.DockPadding.Bottom = 3
        Me.XPanderDetails.DockPadding.Left = 6
        Me.XPanderDetails.DockPadding.Right = 6
        Me.XPanderDetails.DockPadding.Top = 42
        Me.XPanderDetails.ExpandedHighlightImage = CType(resources.GetObject("XPanderDetails.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPanderDetails.ExpandedImage = CType(resources.GetObject("XPanderDetails.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPanderDetails.Image = CType(resources.GetObject("XPanderDetails.Image"), System.Drawing.Image)
        Me.XPanderDetails.Location = New System.Drawing.Point(4, 4)
        Me.XPanderDetails.Name = "XPanderDetails"
        Me.XPanderDetails.ShowTooltips = False
        Me.XPanderDetails.Size = New System.Drawing.Size(192, 56)
        Me.XPanderDetails.TabIndex = 1
        Me.XPanderDetails.Tag = 2
        Me.XPanderDetails.TooltipText = Nothing
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(605, 44)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 412)
        Me.Splitter1.TabIndex = 12
        Me.Splitter1.TabStop = False
        '
        'PanelRight
        '
        Me.PanelRight.Controls.Add(Me.PanelRightTop)
        Me.PanelRight.Controls.Add(Me.HoverButtonBand_ListTab)
        Me.PanelRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRight.DockPadding.Left = 3
        Me.PanelRight.Location = New System.Drawing.Point(0, 44)
        Me.PanelRight.Name = "PanelRight"
        Me.PanelRight.Size = New System.Drawing.Size(608, 412)
        Me.PanelRight.TabIndex = 14
        '
        'PanelRightTop
        '
        Me.PanelRightTop.Controls.Add(Me.lvw1)
        Me.PanelRightTop.Controls.Add(Me.XPanderBody)
        Me.PanelRightTop.Controls.Add(Me.OsNotifier1)
        Me.PanelRightTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelRightTop.Location = New System.Drawing.Point(3, 28)
        Me.PanelRightTop.Name = "PanelRightTop"
        Me.PanelRightTop.Size = New System.Drawing.Size(605, 384)
        Me.PanelRightTop.TabIndex = 18
        '
        'lvw1
        '
        Me.lvw1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvw1.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.lvw1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lvw1.CheckBoxes = True
        Me.lvw1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clm2Del, Me.clmAtt, Me.clmFrom, Me.clmSubject, Me.clmTo, Me.clmByte, Me.clmKonto})
        Me.lvw1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvw1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvw1.FullRowSelect = True
        Me.lvw1.GridLines = True
        Me.lvw1.HideSelection = False
        Me.lvw1.Location = New System.Drawing.Point(0, 0)
        Me.lvw1.MultiSelect = False
        Me.lvw1.Name = "lvw1"
        Me.lvw1.Size = New System.Drawing.Size(605, 260)
        Me.lvw1.SmallImageList = Me.ImageListListView
        Me.lvw1.StateImageList = Me.ImageList_State
        Me.lvw1.TabIndex = 15
        Me.lvw1.ToolTipOnLongItems = True
        Me.lvw1.View = System.Windows.Forms.View.Details
        '
        'clm2Del
        '
        Me.clm2Del.Text = ""
        Me.clm2Del.Width = 52
        '
        'clmAtt
        '
        Me.clmAtt.Text = ""
        Me.clmAtt.Width = 23
        '
        'clmFrom
        '
        Me.clmFrom.Text = "Absender"
        Me.clmFrom.Width = 116
        '
        'clmSubject
        '
        Me.clmSubject.Text = "Betreff"
        Me.clmSubject.Width = 110
        '
        'clmTo
        '
        Me.clmTo.Text = "Empfänger"
        Me.clmTo.Width = 175
        '
        'clmByte
        '
        Me.clmByte.Text = "Größe"
        '
        'clmKonto
        '
        Me.clmKonto.Text = "Konto"
        Me.clmKonto.Width = 65
        '
        'ImageListListView
        '
        Me.ImageListListView.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageListListView.ImageSize = New System.Drawing.Size(22, 22)
        Me.ImageListListView.ImageStream = CType(resources.GetObject("ImageListListView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListListView.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList_State
        '
        Me.ImageList_State.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList_State.ImageSize = New System.Drawing.Size(22, 22)
        Me.ImageList_State.ImageStream = CType(resources.GetObject("ImageList_State.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_State.TransparentColor = System.Drawing.Color.White
        '
        'XPanderBody
        '
        Me.XPanderBody.Animated = False
        Me.XPanderBody.AnimationTime = 100
        Me.XPanderBody.BackColor = System.Drawing.Color.Transparent
        Me.XPanderBody.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPanderBody.CanToggle = True
        Me.XPanderBody.CaptionCurveRadius = 0
        Me.XPanderBody.CaptionFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPanderBody.CaptionLeftColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.XPanderBody.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.XPanderBody.CaptionStyle = MainLibrary.XPander.CaptionStyleEnum.Angled
        Me.XPanderBody.CaptionText = "E-Mail Header Anzeige"
        Me.XPanderBody.ChevronStyle = MainLibrary.XPander.ChevronStyleEnum.Angled
        Me.XPanderBody.CollapsedHighlightImage = CType(resources.GetObject("XPanderBody.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPanderBody.CollapsedImage = CType(resources.GetObject("XPanderBody.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPanderBody.Controls.Add(Me.BodyText1)
        Me.XPanderBody.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.XPanderBody.DockPadding.Top = 26
        Me.XPanderBody.ExpandedHighlightImage = CType(resources.GetObject("XPanderBody.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPanderBody.ExpandedImage = CType(resources.GetObject("XPanderBody.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPanderBody.Gradient = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.XPanderBody.Location = New System.Drawing.Point(0, 260)
        Me.XPanderBody.Name = "XPanderBody"
        Me.XPanderBody.ShowTooltips = True
        Me.XPanderBody.Size = New System.Drawing.Size(605, 104)
        Me.XPanderBody.TabIndex = 21
        Me.XPanderBody.TooltipText = "Mit einem Klick kann der E-Mail Header oder der E-Mail Inhalt angezeigt werden."
        '
        'BodyText1
        '
        Me.BodyText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.BodyText1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BodyText1.BulletIndent = 2
        Me.BodyText1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.BodyText1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BodyText1.Location = New System.Drawing.Point(0, 26)
        Me.BodyText1.Name = "BodyText1"
        Me.BodyText1.ReadOnly = True
        Me.BodyText1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.BodyText1.Size = New System.Drawing.Size(605, 78)
        Me.BodyText1.TabIndex = 0
        Me.BodyText1.Text = ""
        Me.BodyText1.TextTyp = myEnums.iTextTyp.Header
        '
        'OsNotifier1
        '
        Me.OsNotifier1.BackColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.OsNotifier1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.OsNotifier1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.OsNotifier1.Location = New System.Drawing.Point(0, 364)
        Me.OsNotifier1.MessageDisplayType = syveTec.OSNotifier.MessageDisplayTypeConstants.Label
        Me.OsNotifier1.MessageIsLink = False
        Me.OsNotifier1.Name = "OsNotifier1"
        Me.OsNotifier1.Size = New System.Drawing.Size(605, 20)
        Me.OsNotifier1.TabIndex = 16
        '
        'HoverButtonBand_ListTab
        '
        Me.HoverButtonBand_ListTab.AutoArrange = True
        Me.HoverButtonBand_ListTab.AutoArrangeButtonSpace = 0
        Me.HoverButtonBand_ListTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.HoverButtonBand_ListTab.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.HoverButtonBand_ListTab.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.HoverButtonBand_ListTab.Controls.Add(Me.grdButton_Show_All)
        Me.HoverButtonBand_ListTab.Controls.Add(Me.grdButton_Show_OK)
        Me.HoverButtonBand_ListTab.Controls.Add(Me.grdButton_Show_Del)
        Me.HoverButtonBand_ListTab.Controls.Add(Me.grdButton_Show_Spam)
        Me.HoverButtonBand_ListTab.Dock = System.Windows.Forms.DockStyle.Top
        Me.HoverButtonBand_ListTab.Location = New System.Drawing.Point(3, 0)
        Me.HoverButtonBand_ListTab.Name = "HoverButtonBand_ListTab"
        Me.HoverButtonBand_ListTab.Size = New System.Drawing.Size(605, 28)
        Me.HoverButtonBand_ListTab.TabIndex = 16
        '
        'grdButton_Show_All
        '
        Me.grdButton_Show_All.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.grdButton_Show_All.BorderHover = False
        Me.grdButton_Show_All.BorderNormal = False
        Me.grdButton_Show_All.BorderSelected = False
        Me.grdButton_Show_All.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.AllOneGradient
        Me.grdButton_Show_All.Location = New System.Drawing.Point(5, 2)
        Me.grdButton_Show_All.Name = "grdButton_Show_All"
        Me.grdButton_Show_All.OptionGroup = 1
        Me.grdButton_Show_All.Selected = True
        Me.grdButton_Show_All.Size = New System.Drawing.Size(131, 24)
        Me.grdButton_Show_All.TabIndex = 5
        Me.grdButton_Show_All.TabStop = True
        Me.grdButton_Show_All.Tag = "Alle anzeigen "
        Me.grdButton_Show_All.Text = "Alle anzeigen"
        Me.grdButton_Show_All.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.grdButton_Show_All.ToolTipActive = True
        Me.grdButton_Show_All.ToolTipText = "Zeigt alle E-Mails der Liste an."
        '
        'grdButton_Show_OK
        '
        Me.grdButton_Show_OK.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.grdButton_Show_OK.BorderHover = False
        Me.grdButton_Show_OK.BorderNormal = False
        Me.grdButton_Show_OK.BorderSelected = False
        Me.grdButton_Show_OK.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.AllOneGradient
        Me.grdButton_Show_OK.Location = New System.Drawing.Point(136, 2)
        Me.grdButton_Show_OK.Name = "grdButton_Show_OK"
        Me.grdButton_Show_OK.OptionGroup = 1
        Me.grdButton_Show_OK.Size = New System.Drawing.Size(155, 24)
        Me.grdButton_Show_OK.TabIndex = 8
        Me.grdButton_Show_OK.TabStop = True
        Me.grdButton_Show_OK.Tag = "erwünschte E-Mails "
        Me.grdButton_Show_OK.Text = "erwünschte E-Mails "
        Me.grdButton_Show_OK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.grdButton_Show_OK.ToolTipActive = True
        Me.grdButton_Show_OK.ToolTipText = "Zeigt die Auswahl der nicht zum Löschen markierten E-Mails an."
        '
        'grdButton_Show_Del
        '
        Me.grdButton_Show_Del.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.grdButton_Show_Del.BorderHover = False
        Me.grdButton_Show_Del.BorderNormal = False
        Me.grdButton_Show_Del.BorderSelected = False
        Me.grdButton_Show_Del.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.AllOneGradient
        Me.grdButton_Show_Del.Location = New System.Drawing.Point(291, 2)
        Me.grdButton_Show_Del.Name = "grdButton_Show_Del"
        Me.grdButton_Show_Del.OptionGroup = 1
        Me.grdButton_Show_Del.Size = New System.Drawing.Size(168, 24)
        Me.grdButton_Show_Del.TabIndex = 6
        Me.grdButton_Show_Del.TabStop = True
        Me.grdButton_Show_Del.Tag = "markiert zum Löschen "
        Me.grdButton_Show_Del.Text = "markiert zum Löschen"
        Me.grdButton_Show_Del.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.grdButton_Show_Del.ToolTipActive = True
        Me.grdButton_Show_Del.ToolTipText = "Hier sehen Sie die zum Löschen markierten E-Mails."
        '
        'grdButton_Show_Spam
        '
        Me.grdButton_Show_Spam.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.grdButton_Show_Spam.BorderHover = False
        Me.grdButton_Show_Spam.BorderNormal = False
        Me.grdButton_Show_Spam.BorderSelected = False
        Me.grdButton_Show_Spam.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.AllOneGradient
        Me.grdButton_Show_Spam.Location = New System.Drawing.Point(459, 2)
        Me.grdButton_Show_Spam.Name = "grdButton_Show_Spam"
        Me.grdButton_Show_Spam.OptionGroup = 1
        Me.grdButton_Show_Spam.Size = New System.Drawing.Size(149, 24)
        Me.grdButton_Show_Spam.TabIndex = 7
        Me.grdButton_Show_Spam.TabStop = True
        Me.grdButton_Show_Spam.Tag = "markiert als Spam "
        Me.grdButton_Show_Spam.Text = "markiert als Spam "
        Me.grdButton_Show_Spam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.grdButton_Show_Spam.ToolTipActive = True
        Me.grdButton_Show_Spam.ToolTipText = "Zeigt eine Auswahl der als Spam markierten E-Mails an."
        '
        'HoverButtonBand1
        '
        Me.HoverButtonBand1.AutoArrange = True
        Me.HoverButtonBand1.Border = True
        Me.HoverButtonBand1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HoverButtonBand1.Controls.Add(Me.Panel3)
        Me.HoverButtonBand1.Controls.Add(Me.btn_DelAll)
        Me.HoverButtonBand1.Controls.Add(Me.btn_OpenClient)
        Me.HoverButtonBand1.Controls.Add(Me.btn_Option)
        Me.HoverButtonBand1.Controls.Add(Me.btn_OFF)
        Me.HoverButtonBand1.Dock = System.Windows.Forms.DockStyle.Top
        Me.HoverButtonBand1.DockPadding.All = 2
        Me.HoverButtonBand1.Location = New System.Drawing.Point(0, 0)
        Me.HoverButtonBand1.Name = "HoverButtonBand1"
        Me.HoverButtonBand1.Size = New System.Drawing.Size(808, 44)
        Me.HoverButtonBand1.TabIndex = 15
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.HoverGradientButton_CTXMenu)
        Me.Panel3.Controls.Add(Me.btn_ReadAll)
        Me.Panel3.DockPadding.Right = 1
        Me.Panel3.Location = New System.Drawing.Point(5, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(191, 32)
        Me.Panel3.TabIndex = 5
        '
        'HoverGradientButton_CTXMenu
        '
        Me.HoverGradientButton_CTXMenu.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.HoverGradientButton_CTXMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HoverGradientButton_CTXMenu.Font = New System.Drawing.Font("Marlett", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.HoverGradientButton_CTXMenu.Location = New System.Drawing.Point(172, 0)
        Me.HoverGradientButton_CTXMenu.Name = "HoverGradientButton_CTXMenu"
        Me.HoverGradientButton_CTXMenu.Size = New System.Drawing.Size(18, 32)
        Me.HoverGradientButton_CTXMenu.TabIndex = 1
        Me.HoverGradientButton_CTXMenu.TabStop = True
        Me.HoverGradientButton_CTXMenu.Text = "u"
        Me.HoverGradientButton_CTXMenu.ToolTipActive = True
        Me.HoverGradientButton_CTXMenu.ToolTipText = "Startet die Abfragen EINZELNER E-Mail Konten."
        '
        'btn_ReadAll
        '
        Me.btn_ReadAll.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.btn_ReadAll.Dock = System.Windows.Forms.DockStyle.Left
        Me.btn_ReadAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ReadAll.Location = New System.Drawing.Point(0, 0)
        Me.btn_ReadAll.Name = "btn_ReadAll"
        Me.btn_ReadAll.Size = New System.Drawing.Size(172, 32)
        Me.btn_ReadAll.TabIndex = 0
        Me.btn_ReadAll.TabStop = True
        Me.btn_ReadAll.Text = "Alle Konten abfragen   "
        Me.btn_ReadAll.ToolTipActive = True
        Me.btn_ReadAll.ToolTipText = "Startet die  Abfrage ALLER eingetragenen E-Mail Konten."
        '
        'btn_DelAll
        '
        Me.btn_DelAll.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.btn_DelAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_DelAll.Location = New System.Drawing.Point(201, 6)
        Me.btn_DelAll.Name = "btn_DelAll"
        Me.btn_DelAll.Size = New System.Drawing.Size(184, 32)
        Me.btn_DelAll.TabIndex = 2
        Me.btn_DelAll.TabStop = True
        Me.btn_DelAll.Text = "markierte E-Mail löschen "
        Me.btn_DelAll.ToolTipActive = True
        Me.btn_DelAll.ToolTipText = "Löscht alle markierten E-Mails"
        '
        'btn_OpenClient
        '
        Me.btn_OpenClient.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.btn_OpenClient.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_OpenClient.Location = New System.Drawing.Point(390, 6)
        Me.btn_OpenClient.Name = "btn_OpenClient"
        Me.btn_OpenClient.Size = New System.Drawing.Size(185, 32)
        Me.btn_OpenClient.TabIndex = 3
        Me.btn_OpenClient.TabStop = True
        Me.btn_OpenClient.Text = "E-Mail Programm öffnen     "
        Me.btn_OpenClient.ToolTipActive = True
        Me.btn_OpenClient.ToolTipText = "Öffnet Ihr Standard E-Mail Programm."
        '
        'btn_Option
        '
        Me.btn_Option.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.btn_Option.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Option.Location = New System.Drawing.Point(580, 6)
        Me.btn_Option.Name = "btn_Option"
        Me.btn_Option.Size = New System.Drawing.Size(139, 32)
        Me.btn_Option.TabIndex = 4
        Me.btn_Option.TabStop = True
        Me.btn_Option.Text = "Einstellungen"
        Me.btn_Option.ToolTipActive = True
        Me.btn_Option.ToolTipText = "Öffnet das Fenster um alle Einstellungen des Programmes zu bearbeiten."
        '
        'btn_OFF
        '
        Me.btn_OFF.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.btn_OFF.Image = CType(resources.GetObject("btn_OFF.Image"), System.Drawing.Image)
        Me.btn_OFF.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_OFF.Location = New System.Drawing.Point(724, 6)
        Me.btn_OFF.Name = "btn_OFF"
        Me.btn_OFF.Size = New System.Drawing.Size(32, 32)
        Me.btn_OFF.TabIndex = 6
        Me.btn_OFF.ToolTipActive = True
        Me.btn_OFF.ToolTipText = "Beendet das Programm und die Abfrage der E-Mail Konten sofort und ohne Rückfrage"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 456)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.placeholder1, Me.StatusBarPanel2, Me.placeholder2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(808, 20)
        Me.StatusBar1.TabIndex = 16
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel1.Icon = CType(resources.GetObject("StatusBarPanel1.Icon"), System.Drawing.Icon)
        Me.StatusBarPanel1.Text = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 645
        '
        'placeholder1
        '
        Me.placeholder1.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.placeholder1.MinWidth = 15
        Me.placeholder1.Width = 15
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StatusBarPanel2.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel2.Icon = CType(resources.GetObject("StatusBarPanel2.Icon"), System.Drawing.Icon)
        Me.StatusBarPanel2.MinWidth = 100
        Me.StatusBarPanel2.Text = "Timer initialisiert"
        Me.StatusBarPanel2.ToolTipText = "Countdown bis zum nächsten Kontocheck"
        Me.StatusBarPanel2.Width = 117
        '
        'placeholder2
        '
        Me.placeholder2.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.placeholder2.MinWidth = 15
        Me.placeholder2.Width = 15
        '
        'ImageList_Menu
        '
        Me.ImageList_Menu.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList_Menu.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList_Menu.ImageStream = CType(resources.GetObject("ImageList_Menu.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Menu.TransparentColor = System.Drawing.Color.Transparent
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Dokumente und Einstellungen\Benutzer\Eigene Dateien\SOURCECODE.NET\POPinator" & _
            "\Help\Popinator.chm"
        '
        'frmMails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(808, 476)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.PanelRight)
        Me.Controls.Add(Me.XPanderList1)
        Me.Controls.Add(Me.HoverButtonBand1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(730, 510)
        Me.Name = "frmMails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "POPinator"
        Me.XPanderList1.ResumeLayout(False)
        Me.PanelRight.ResumeLayout(False)
        Me.PanelRightTop.ResumeLayout(False)
        Me.XPanderBody.ResumeLayout(False)
        Me.HoverButtonBand_ListTab.ResumeLayout(False)
        Me.HoverButtonBand1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.placeholder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.placeholder2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
