Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports syveTec
Imports MainLibrary
Imports System.Threading
Partial Public Class frmOptions
	Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptions))
		Me.TabMain = New System.Windows.Forms.TabControl()
		Me.TabMainNotivy = New System.Windows.Forms.TabPage()
		Me.XPanderList1 = New MainLibrary.XPanderList()
		Me.XPander1 = New MainLibrary.XPander()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.NumericUpDownSpamUser = New System.Windows.Forms.NumericUpDown()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.RadioButton_SPAM_Prio_User = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.RadioButton_SPAM_Prio_Low = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.RadioButton_SPAM_Prio_Middle = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.RadioButton_SPAM_Prio_High = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.XPanderNotify = New MainLibrary.XPander()
		Me.btnNotifyTest = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.CheckBox_MitSound = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.CheckBox_ReShowOnMouseOver = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.CheckBox_KeepVisibleOnMouseOver = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.CheckBox_DisplayPopUp = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.nud_BoxDauerEinblenden = New System.Windows.Forms.NumericUpDown()
		Me.nud_BoxDauerAusblenden = New System.Windows.Forms.NumericUpDown()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.nud_BoxDauerAnzeige = New System.Windows.Forms.NumericUpDown()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.XPanderStandard = New MainLibrary.XPander()
		Me.chk_WriteUnreadMail = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.btnAutoStart = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.checkInterval = New System.Windows.Forms.NumericUpDown()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.btnTimerStart = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.TabMainServer = New System.Windows.Forms.TabPage()
		Me.NavBar1 = New syveTec.VALBEVEXUserControl.NavBar()
		Me.HoverButtonBand2 = New syveTec.VALBEVEXUserControl.HoverButtonBand()
		Me.btnImport = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.HoverGradientButton_DEL = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.HoverGradientButton_ADD = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.XPanderKonto = New MainLibrary.XPander()
		Me.txtServerHost = New System.Windows.Forms.TextBox()
		Me.ServerConnect1 = New System.Windows.Forms.NumericUpDown()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.ServerDelay1 = New System.Windows.Forms.NumericUpDown()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.serverPort1 = New System.Windows.Forms.NumericUpDown()
		Me.HoverGradientButton_TEST = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.HoverGradientButton_SERVER_Enabled = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.lblHost = New System.Windows.Forms.Label()
		Me.txtServerName = New System.Windows.Forms.TextBox()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.txtServerPassword = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.txtMailAddres = New System.Windows.Forms.TextBox()
		Me.txtServerUserID = New System.Windows.Forms.TextBox()
		Me.TabPage_Main_Spam = New System.Windows.Forms.TabPage()
		Me.ucListViewBadWord = New syveTec.VALBEVEXUserControl.ucListView()
		Me.HoverButtonBand3 = New syveTec.VALBEVEXUserControl.HoverButtonBand()
		Me.btnBadWord_Start = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.btnBadWord_Del = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.btnBadWord_Add = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.cboPrio = New POPinator.VALBEVEXUserControl.ComboBoxPriority()
		Me.HoverButtonBand1 = New syveTec.VALBEVEXUserControl.HoverButtonBand()
		Me.OptBtn_Spam_Subject = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.OptBtn_Spam_From = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.OptBtn_Spam_White = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.OptBtn_Spam_Header = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider()
		Me.ErrorProvider2 = New System.Windows.Forms.ErrorProvider()
		Me.btn_OK = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.btn_Cancel = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.btn_Edit = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.OsNotifier1 = New syveTec.OSNotifier()
		Me.HoverGradientButton1 = New syveTec.VALBEVEXUserControl.HoverGradientButton()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.TabMain.SuspendLayout()
		Me.TabMainNotivy.SuspendLayout()
		Me.XPanderList1.SuspendLayout()
		Me.XPander1.SuspendLayout()
		CType(Me.NumericUpDownSpamUser, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.XPanderNotify.SuspendLayout()
		CType(Me.nud_BoxDauerEinblenden, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nud_BoxDauerAusblenden, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nud_BoxDauerAnzeige, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.XPanderStandard.SuspendLayout()
		CType(Me.checkInterval, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabMainServer.SuspendLayout()
		Me.HoverButtonBand2.SuspendLayout()
		Me.XPanderKonto.SuspendLayout()
		CType(Me.ServerConnect1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ServerDelay1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.serverPort1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage_Main_Spam.SuspendLayout()
		Me.HoverButtonBand3.SuspendLayout()
		Me.HoverButtonBand1.SuspendLayout()
		Me.SuspendLayout()
		'
		'TabMain
		'
		Me.TabMain.Controls.Add(Me.TabMainNotivy)
		Me.TabMain.Controls.Add(Me.TabMainServer)
		Me.TabMain.Controls.Add(Me.TabPage_Main_Spam)
		Me.TabMain.Dock = System.Windows.Forms.DockStyle.Top
		Me.TabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabMain.HotTrack = True
		Me.TabMain.Location = New System.Drawing.Point(0, 0)
		Me.TabMain.Name = "TabMain"
		Me.TabMain.SelectedIndex = 0
		Me.TabMain.ShowToolTips = True
		Me.TabMain.Size = New System.Drawing.Size(470, 452)
		Me.TabMain.TabIndex = 0
		'
		'TabMainNotivy
		'
		Me.TabMainNotivy.BackColor = System.Drawing.SystemColors.Control
		Me.TabMainNotivy.Controls.Add(Me.XPanderList1)
		Me.TabMainNotivy.DockPadding.All = 5
		Me.TabMainNotivy.Location = New System.Drawing.Point(4, 22)
		Me.TabMainNotivy.Name = "TabMainNotivy"
		Me.TabMainNotivy.Size = New System.Drawing.Size(462, 426)
		Me.TabMainNotivy.TabIndex = 2
		Me.TabMainNotivy.Text = "Allgemeines"
		'
		'XPanderList1
		'
		Me.XPanderList1.AutoScroll = True
		Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.XPanderList1.BackColorDark = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.XPanderList1.Controls.Add(Me.XPander1)
		Me.XPanderList1.Controls.Add(Me.XPanderNotify)
		Me.XPanderList1.Controls.Add(Me.XPanderStandard)
		Me.XPanderList1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.XPanderList1.DockPadding.All = 2
		Me.XPanderList1.Location = New System.Drawing.Point(5, 5)
		Me.XPanderList1.Name = "XPanderList1"
		Me.XPanderList1.Size = New System.Drawing.Size(452, 416)
		Me.XPanderList1.TabIndex = 63
		'
		'XPander1
		'
		Me.XPander1.Animated = False
		Me.XPander1.AnimationTime = 100
		Me.XPander1.BackColor = System.Drawing.Color.Transparent
		Me.XPander1.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
		Me.XPander1.CanToggle = True
		Me.XPander1.CaptionCurveRadius = 15
		Me.XPander1.CaptionFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
		Me.XPander1.CaptionHeight = 36
		Me.XPander1.CaptionLeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.XPander1.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(206, Byte), Integer))
		Me.XPander1.CaptionStyle = MainLibrary.XPander.CaptionStyleEnum.Style1
		Me.XPander1.CaptionText = "Ab welcher Stufe soll ein E-Mail zum Löschen markiert werden?"
		Me.XPander1.CaptionTextColor = System.Drawing.Color.WhiteSmoke
		Me.XPander1.ChevronStyle = MainLibrary.XPander.ChevronStyleEnum.Style1
		Me.XPander1.CollapsedHighlightImage = CType(resources.GetObject("XPander1.CollapsedHighlightImage"), System.Drawing.Bitmap)
		Me.XPander1.CollapsedImage = CType(resources.GetObject("XPander1.CollapsedImage"), System.Drawing.Bitmap)
		Me.XPander1.Controls.Add(Me.Label1)
		Me.XPander1.Controls.Add(Me.NumericUpDownSpamUser)
		Me.XPander1.Controls.Add(Me.Label18)
		Me.XPander1.Controls.Add(Me.Label17)
		Me.XPander1.Controls.Add(Me.Label16)
		Me.XPander1.Controls.Add(Me.RadioButton_SPAM_Prio_User)
		Me.XPander1.Controls.Add(Me.RadioButton_SPAM_Prio_Low)
		Me.XPander1.Controls.Add(Me.RadioButton_SPAM_Prio_Middle)
		Me.XPander1.Controls.Add(Me.RadioButton_SPAM_Prio_High)
		Me.XPander1.Dock = System.Windows.Forms.DockStyle.Top
		Me.XPander1.DockPadding.Bottom = 3
		Me.XPander1.DockPadding.Left = 6
		Me.XPander1.DockPadding.Right = 6
		Me.XPander1.DockPadding.Top = 37
		Me.XPander1.ExpandedHighlightImage = CType(resources.GetObject("XPander1.ExpandedHighlightImage"), System.Drawing.Bitmap)
		Me.XPander1.ExpandedImage = CType(resources.GetObject("XPander1.ExpandedImage"), System.Drawing.Bitmap)
		Me.XPander1.Image = CType(resources.GetObject("XPander1.Image"), System.Drawing.Image)
		Me.XPander1.Location = New System.Drawing.Point(2, 360)
		Me.XPander1.Name = "XPander1"
		Me.XPander1.ShowTooltips = True
		Me.XPander1.Size = New System.Drawing.Size(431, 288)
		Me.XPander1.TabIndex = 62
		Me.XPander1.Tag = 0
		Me.XPander1.TooltipText = "Geben Sie hier ein ab welchen Spamwert ein eMail als Spammail markiert werden soll" & _
		"."
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Location = New System.Drawing.Point(72, 253)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(344, 32)
		Me.Label1.TabIndex = 75
		Me.Label1.Text = "Geben Sie hier einen individuellen Wert für die Grenze ein, ab der ein Mail autom" & _
		"atisch zum Löschen markiert wird."
		'
		'NumericUpDownSpamUser
		'
		Me.NumericUpDownSpamUser.BackColor = System.Drawing.Color.Orange
		Me.NumericUpDownSpamUser.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.NumericUpDownSpamUser.DecimalPlaces = 2
		Me.NumericUpDownSpamUser.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ErrorProvider2.SetIconAlignment(Me.NumericUpDownSpamUser, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
		Me.ErrorProvider1.SetIconAlignment(Me.NumericUpDownSpamUser, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
		Me.ErrorProvider1.SetIconPadding(Me.NumericUpDownSpamUser, 1)
		Me.ErrorProvider2.SetIconPadding(Me.NumericUpDownSpamUser, 1)
		Me.NumericUpDownSpamUser.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
		Me.NumericUpDownSpamUser.Location = New System.Drawing.Point(356, 233)
		Me.NumericUpDownSpamUser.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
		Me.NumericUpDownSpamUser.Name = "NumericUpDownSpamUser"
		Me.NumericUpDownSpamUser.Size = New System.Drawing.Size(60, 16)
		Me.NumericUpDownSpamUser.TabIndex = 74
		Me.NumericUpDownSpamUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.Color.Transparent
		Me.Label18.Location = New System.Drawing.Point(72, 129)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(344, 32)
		Me.Label18.TabIndex = 67
		Me.Label18.Text = "Wenn eine Regel der Priorität ""hoch"" oder zweimal ""mittel"" oder viermal ""nied" & _
		"rig"" erfüllt ist, wird das E-Mail zum Löschen markiert."
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Location = New System.Drawing.Point(72, 191)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(344, 32)
		Me.Label17.TabIndex = 66
		Me.Label17.Text = "Wenn eine Regel der Priorität ""mittel"" oder zweimal ""niedrig"" erfüllt ist, wird " & _
		"das E-Mail zum Löschen markiert."
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Location = New System.Drawing.Point(72, 67)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(344, 32)
		Me.Label16.TabIndex = 65
		Me.Label16.Text = "Wenn mindestens eine Regel mit der Priorität ""hoch"" und einmal ""mittel"" erfüllt i" & _
		"st, wird das E-Mail zum Löschen markiert."
		'
		'RadioButton_SPAM_Prio_User
		'
		Me.RadioButton_SPAM_Prio_User.BackColor1 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_User.BackColor2 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_User.BorderHover = False
		Me.RadioButton_SPAM_Prio_User.BorderNormal = False
		Me.RadioButton_SPAM_Prio_User.BorderSelected = False
		Me.RadioButton_SPAM_Prio_User.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.RadioButton
		Me.RadioButton_SPAM_Prio_User.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton_SPAM_Prio_User.Location = New System.Drawing.Point(16, 229)
		Me.RadioButton_SPAM_Prio_User.Name = "RadioButton_SPAM_Prio_User"
		Me.RadioButton_SPAM_Prio_User.OptionGroup = 1
		Me.RadioButton_SPAM_Prio_User.SelectedColor1 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_User.SelectedColor2 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_User.Size = New System.Drawing.Size(400, 24)
		Me.RadioButton_SPAM_Prio_User.TabIndex = 73
		Me.RadioButton_SPAM_Prio_User.Text = "Stufe ""Benutzerdefiniert"" ab einem Spamwert von:"
		Me.RadioButton_SPAM_Prio_User.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.RadioButton_SPAM_Prio_User.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		'
		'RadioButton_SPAM_Prio_Low
		'
		Me.RadioButton_SPAM_Prio_Low.BackColor1 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_Low.BackColor2 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_Low.BorderHover = False
		Me.RadioButton_SPAM_Prio_Low.BorderNormal = False
		Me.RadioButton_SPAM_Prio_Low.BorderSelected = False
		Me.RadioButton_SPAM_Prio_Low.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.RadioButton
		Me.RadioButton_SPAM_Prio_Low.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton_SPAM_Prio_Low.Location = New System.Drawing.Point(16, 167)
		Me.RadioButton_SPAM_Prio_Low.Name = "RadioButton_SPAM_Prio_Low"
		Me.RadioButton_SPAM_Prio_Low.OptionGroup = 1
		Me.RadioButton_SPAM_Prio_Low.SelectedColor1 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_Low.SelectedColor2 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_Low.Size = New System.Drawing.Size(400, 24)
		Me.RadioButton_SPAM_Prio_Low.TabIndex = 70
		Me.RadioButton_SPAM_Prio_Low.Text = "Stufe ""Niedrig"" (ab einem Spamwert von 0.5 Punkten)"
		Me.RadioButton_SPAM_Prio_Low.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'RadioButton_SPAM_Prio_Middle
		'
		Me.RadioButton_SPAM_Prio_Middle.BackColor1 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_Middle.BackColor2 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_Middle.BorderHover = False
		Me.RadioButton_SPAM_Prio_Middle.BorderNormal = False
		Me.RadioButton_SPAM_Prio_Middle.BorderSelected = False
		Me.RadioButton_SPAM_Prio_Middle.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.RadioButton
		Me.RadioButton_SPAM_Prio_Middle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton_SPAM_Prio_Middle.Location = New System.Drawing.Point(16, 105)
		Me.RadioButton_SPAM_Prio_Middle.Name = "RadioButton_SPAM_Prio_Middle"
		Me.RadioButton_SPAM_Prio_Middle.OptionGroup = 1
		Me.RadioButton_SPAM_Prio_Middle.SelectedColor1 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_Middle.SelectedColor2 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_Middle.Size = New System.Drawing.Size(400, 24)
		Me.RadioButton_SPAM_Prio_Middle.TabIndex = 69
		Me.RadioButton_SPAM_Prio_Middle.Text = "Stufe ""Mittel"" (ab einem Spamwert von 1 Punkt)"
		Me.RadioButton_SPAM_Prio_Middle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'RadioButton_SPAM_Prio_High
		'
		Me.RadioButton_SPAM_Prio_High.BackColor1 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_High.BackColor2 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_High.BorderHover = False
		Me.RadioButton_SPAM_Prio_High.BorderNormal = False
		Me.RadioButton_SPAM_Prio_High.BorderSelected = False
		Me.RadioButton_SPAM_Prio_High.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.RadioButton
		Me.RadioButton_SPAM_Prio_High.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton_SPAM_Prio_High.Location = New System.Drawing.Point(16, 43)
		Me.RadioButton_SPAM_Prio_High.Name = "RadioButton_SPAM_Prio_High"
		Me.RadioButton_SPAM_Prio_High.OptionGroup = 1
		Me.RadioButton_SPAM_Prio_High.SelectedColor1 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_High.SelectedColor2 = System.Drawing.Color.Transparent
		Me.RadioButton_SPAM_Prio_High.Size = New System.Drawing.Size(400, 24)
		Me.RadioButton_SPAM_Prio_High.TabIndex = 68
		Me.RadioButton_SPAM_Prio_High.Text = "Stufe ""Hoch"" (ab eine Spamwert von 1.5 Punkten)"
		Me.RadioButton_SPAM_Prio_High.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'XPanderNotify
		'
		Me.XPanderNotify.Animated = False
		Me.XPanderNotify.AnimationTime = 100
		Me.XPanderNotify.BackColor = System.Drawing.Color.Transparent
		Me.XPanderNotify.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
		Me.XPanderNotify.CanToggle = True
		Me.XPanderNotify.CaptionCurveRadius = 15
		Me.XPanderNotify.CaptionFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
		Me.XPanderNotify.CaptionHeight = 36
		Me.XPanderNotify.CaptionLeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.XPanderNotify.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(206, Byte), Integer))
		Me.XPanderNotify.CaptionStyle = MainLibrary.XPander.CaptionStyleEnum.Style1
		Me.XPanderNotify.CaptionText = "Benachrichtigungsfenster"
		Me.XPanderNotify.CaptionTextColor = System.Drawing.Color.WhiteSmoke
		Me.XPanderNotify.ChevronStyle = MainLibrary.XPander.ChevronStyleEnum.Style1
		Me.XPanderNotify.CollapsedHighlightImage = CType(resources.GetObject("XPanderNotify.CollapsedHighlightImage"), System.Drawing.Bitmap)
		Me.XPanderNotify.CollapsedImage = CType(resources.GetObject("XPanderNotify.CollapsedImage"), System.Drawing.Bitmap)
		Me.XPanderNotify.Controls.Add(Me.btnNotifyTest)
		Me.XPanderNotify.Controls.Add(Me.CheckBox_MitSound)
		Me.XPanderNotify.Controls.Add(Me.CheckBox_ReShowOnMouseOver)
		Me.XPanderNotify.Controls.Add(Me.CheckBox_KeepVisibleOnMouseOver)
		Me.XPanderNotify.Controls.Add(Me.CheckBox_DisplayPopUp)
		Me.XPanderNotify.Controls.Add(Me.nud_BoxDauerEinblenden)
		Me.XPanderNotify.Controls.Add(Me.nud_BoxDauerAusblenden)
		Me.XPanderNotify.Controls.Add(Me.Label10)
		Me.XPanderNotify.Controls.Add(Me.nud_BoxDauerAnzeige)
		Me.XPanderNotify.Controls.Add(Me.Label9)
		Me.XPanderNotify.Dock = System.Windows.Forms.DockStyle.Top
		Me.XPanderNotify.DockPadding.Top = 37
		Me.XPanderNotify.ExpandedHighlightImage = CType(resources.GetObject("XPanderNotify.ExpandedHighlightImage"), System.Drawing.Bitmap)
		Me.XPanderNotify.ExpandedImage = CType(resources.GetObject("XPanderNotify.ExpandedImage"), System.Drawing.Bitmap)
		Me.XPanderNotify.Image = CType(resources.GetObject("XPanderNotify.Image"), System.Drawing.Image)
		Me.XPanderNotify.Location = New System.Drawing.Point(2, 144)
		Me.XPanderNotify.Name = "XPanderNotify"
		Me.XPanderNotify.PaneTopLeftColor = System.Drawing.Color.WhiteSmoke
		Me.XPanderNotify.ShowTooltips = True
		Me.XPanderNotify.Size = New System.Drawing.Size(431, 216)
		Me.XPanderNotify.TabIndex = 24
		Me.XPanderNotify.Tag = 1
		Me.XPanderNotify.TooltipText = Nothing
		'
		'btnNotifyTest
		'
		Me.btnNotifyTest.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.btnNotifyTest.Image = CType(resources.GetObject("btnNotifyTest.Image"), System.Drawing.Image)
		Me.btnNotifyTest.Location = New System.Drawing.Point(276, 179)
		Me.btnNotifyTest.Name = "btnNotifyTest"
		Me.btnNotifyTest.Size = New System.Drawing.Size(152, 28)
		Me.btnNotifyTest.TabIndex = 19
		Me.btnNotifyTest.Text = "Einstellungen testen"
		Me.btnNotifyTest.ToolTipActive = True
		Me.btnNotifyTest.ToolTipText = "Der Schalter zeigt Ihnen wie sich das Benachrichtigungsfenster mit den aktuellen " & _
		"Einstellungen verhält."
		'
		'CheckBox_MitSound
		'
		Me.CheckBox_MitSound.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_MitSound.BackColor1 = System.Drawing.Color.Transparent
		Me.CheckBox_MitSound.BackColor2 = System.Drawing.Color.Transparent
		Me.CheckBox_MitSound.BorderNormal = False
		Me.CheckBox_MitSound.BorderSelected = False
		Me.CheckBox_MitSound.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.CheckBox
		Me.CheckBox_MitSound.Location = New System.Drawing.Point(12, 179)
		Me.CheckBox_MitSound.Name = "CheckBox_MitSound"
		Me.CheckBox_MitSound.SelectedColor1 = System.Drawing.Color.Transparent
		Me.CheckBox_MitSound.SelectedColor2 = System.Drawing.Color.Transparent
		Me.CheckBox_MitSound.Size = New System.Drawing.Size(208, 24)
		Me.CheckBox_MitSound.TabIndex = 18
		Me.CheckBox_MitSound.Text = "Soundausgabe aktivieren"
		Me.CheckBox_MitSound.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.CheckBox_MitSound.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.CheckBox_MitSound.ToolTipActive = True
		Me.CheckBox_MitSound.ToolTipText = "wenn aktiv, werden Sie durch einen Sound auf die Benachrichtigung aufmerksam gem" & _
		"acht."
		'
		'CheckBox_ReShowOnMouseOver
		'
		Me.CheckBox_ReShowOnMouseOver.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_ReShowOnMouseOver.BackColor1 = System.Drawing.Color.Transparent
		Me.CheckBox_ReShowOnMouseOver.BackColor2 = System.Drawing.Color.Transparent
		Me.CheckBox_ReShowOnMouseOver.BorderNormal = False
		Me.CheckBox_ReShowOnMouseOver.BorderSelected = False
		Me.CheckBox_ReShowOnMouseOver.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.CheckBox
		Me.CheckBox_ReShowOnMouseOver.Location = New System.Drawing.Point(12, 151)
		Me.CheckBox_ReShowOnMouseOver.Name = "CheckBox_ReShowOnMouseOver"
		Me.CheckBox_ReShowOnMouseOver.SelectedColor1 = System.Drawing.Color.Transparent
		Me.CheckBox_ReShowOnMouseOver.SelectedColor2 = System.Drawing.Color.Transparent
		Me.CheckBox_ReShowOnMouseOver.Size = New System.Drawing.Size(432, 24)
		Me.CheckBox_ReShowOnMouseOver.TabIndex = 17
		Me.CheckBox_ReShowOnMouseOver.Text = "Ausblenden abbrechen wenn die Maus auf die Benachrichtigung gezogen wird."
		Me.CheckBox_ReShowOnMouseOver.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.CheckBox_ReShowOnMouseOver.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.CheckBox_ReShowOnMouseOver.ToolTipActive = True
		Me.CheckBox_ReShowOnMouseOver.ToolTipText = "Sie können das Ausblenden abbrechen wenn die Maus auf die Benachrichtigung gezoge" & _
		"n wird während des Ausblendens."
		'
		'CheckBox_KeepVisibleOnMouseOver
		'
		Me.CheckBox_KeepVisibleOnMouseOver.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_KeepVisibleOnMouseOver.BackColor1 = System.Drawing.Color.Transparent
		Me.CheckBox_KeepVisibleOnMouseOver.BackColor2 = System.Drawing.Color.Transparent
		Me.CheckBox_KeepVisibleOnMouseOver.BorderNormal = False
		Me.CheckBox_KeepVisibleOnMouseOver.BorderSelected = False
		Me.CheckBox_KeepVisibleOnMouseOver.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.CheckBox
		Me.CheckBox_KeepVisibleOnMouseOver.Location = New System.Drawing.Point(12, 123)
		Me.CheckBox_KeepVisibleOnMouseOver.Name = "CheckBox_KeepVisibleOnMouseOver"
		Me.CheckBox_KeepVisibleOnMouseOver.SelectedColor1 = System.Drawing.Color.Transparent
		Me.CheckBox_KeepVisibleOnMouseOver.SelectedColor2 = System.Drawing.Color.Transparent
		Me.CheckBox_KeepVisibleOnMouseOver.Size = New System.Drawing.Size(432, 24)
		Me.CheckBox_KeepVisibleOnMouseOver.TabIndex = 16
		Me.CheckBox_KeepVisibleOnMouseOver.Text = "Ausblenden verhindern wenn die Maus sich über der Benachrichtigung befindet."
		Me.CheckBox_KeepVisibleOnMouseOver.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.CheckBox_KeepVisibleOnMouseOver.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.CheckBox_KeepVisibleOnMouseOver.ToolTipActive = True
		Me.CheckBox_KeepVisibleOnMouseOver.ToolTipText = "Sie können das Ausblenden der Benachrichtugung verhindern wenn sich die Maus über" & _
		" der Benachrichtigung befindet."
		'
		'CheckBox_DisplayPopUp
		'
		Me.CheckBox_DisplayPopUp.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox_DisplayPopUp.BackColor1 = System.Drawing.Color.Transparent
		Me.CheckBox_DisplayPopUp.BackColor2 = System.Drawing.Color.Transparent
		Me.CheckBox_DisplayPopUp.BorderNormal = False
		Me.CheckBox_DisplayPopUp.BorderSelected = False
		Me.CheckBox_DisplayPopUp.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.CheckBox
		Me.CheckBox_DisplayPopUp.Location = New System.Drawing.Point(12, 43)
		Me.CheckBox_DisplayPopUp.Name = "CheckBox_DisplayPopUp"
		Me.CheckBox_DisplayPopUp.SelectedColor1 = System.Drawing.Color.Transparent
		Me.CheckBox_DisplayPopUp.SelectedColor2 = System.Drawing.Color.Transparent
		Me.CheckBox_DisplayPopUp.Size = New System.Drawing.Size(208, 24)
		Me.CheckBox_DisplayPopUp.TabIndex = 11
		Me.CheckBox_DisplayPopUp.Text = "Benachrichtigung aktivieren"
		Me.CheckBox_DisplayPopUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.CheckBox_DisplayPopUp.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.CheckBox_DisplayPopUp.ToolTipActive = True
		Me.CheckBox_DisplayPopUp.ToolTipText = "Schaltet die Anzeige der Benachrichtigungsfunktion ein oder aus."
		'
		'nud_BoxDauerEinblenden
		'
		Me.nud_BoxDauerEinblenden.BackColor = System.Drawing.Color.Orange
		Me.nud_BoxDauerEinblenden.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.nud_BoxDauerEinblenden.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.nud_BoxDauerEinblenden.Increment = New Decimal(New Integer() {100, 0, 0, 0})
		Me.nud_BoxDauerEinblenden.Location = New System.Drawing.Point(128, 95)
		Me.nud_BoxDauerEinblenden.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
		Me.nud_BoxDauerEinblenden.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
		Me.nud_BoxDauerEinblenden.Name = "nud_BoxDauerEinblenden"
		Me.nud_BoxDauerEinblenden.Size = New System.Drawing.Size(72, 16)
		Me.nud_BoxDauerEinblenden.TabIndex = 13
		Me.nud_BoxDauerEinblenden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nud_BoxDauerEinblenden.Value = New Decimal(New Integer() {200, 0, 0, 0})
		'
		'nud_BoxDauerAusblenden
		'
		Me.nud_BoxDauerAusblenden.BackColor = System.Drawing.Color.Orange
		Me.nud_BoxDauerAusblenden.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.nud_BoxDauerAusblenden.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.nud_BoxDauerAusblenden.Increment = New Decimal(New Integer() {100, 0, 0, 0})
		Me.nud_BoxDauerAusblenden.Location = New System.Drawing.Point(236, 95)
		Me.nud_BoxDauerAusblenden.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
		Me.nud_BoxDauerAusblenden.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
		Me.nud_BoxDauerAusblenden.Name = "nud_BoxDauerAusblenden"
		Me.nud_BoxDauerAusblenden.Size = New System.Drawing.Size(72, 16)
		Me.nud_BoxDauerAusblenden.TabIndex = 15
		Me.nud_BoxDauerAusblenden.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nud_BoxDauerAusblenden.Value = New Decimal(New Integer() {100, 0, 0, 0})
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Location = New System.Drawing.Point(316, 99)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(71, 17)
		Me.Label10.TabIndex = 12
		Me.Label10.Text = "Millisekunden"
		'
		'nud_BoxDauerAnzeige
		'
		Me.nud_BoxDauerAnzeige.BackColor = System.Drawing.Color.Orange
		Me.nud_BoxDauerAnzeige.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.nud_BoxDauerAnzeige.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.nud_BoxDauerAnzeige.Increment = New Decimal(New Integer() {500, 0, 0, 0})
		Me.nud_BoxDauerAnzeige.Location = New System.Drawing.Point(20, 95)
		Me.nud_BoxDauerAnzeige.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
		Me.nud_BoxDauerAnzeige.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
		Me.nud_BoxDauerAnzeige.Name = "nud_BoxDauerAnzeige"
		Me.nud_BoxDauerAnzeige.Size = New System.Drawing.Size(72, 16)
		Me.nud_BoxDauerAnzeige.TabIndex = 11
		Me.nud_BoxDauerAnzeige.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.nud_BoxDauerAnzeige.ThousandsSeparator = True
		Me.nud_BoxDauerAnzeige.Value = New Decimal(New Integer() {1000, 0, 0, 0})
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Location = New System.Drawing.Point(16, 75)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(301, 17)
		Me.Label9.TabIndex = 10
		Me.Label9.Text = "Anzeigedauer               Einblendzeit               Ausblendzeit"
		'
		'XPanderStandard
		'
		Me.XPanderStandard.Animated = False
		Me.XPanderStandard.AnimationTime = 100
		Me.XPanderStandard.BackColor = System.Drawing.Color.Transparent
		Me.XPanderStandard.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
		Me.XPanderStandard.CanToggle = True
		Me.XPanderStandard.CaptionCurveRadius = 15
		Me.XPanderStandard.CaptionFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
		Me.XPanderStandard.CaptionHeight = 36
		Me.XPanderStandard.CaptionLeftColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(181, Byte), Integer))
		Me.XPanderStandard.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(206, Byte), Integer))
		Me.XPanderStandard.CaptionStyle = MainLibrary.XPander.CaptionStyleEnum.Style1
		Me.XPanderStandard.CaptionText = "Allgemeines"
		Me.XPanderStandard.CaptionTextColor = System.Drawing.Color.WhiteSmoke
		Me.XPanderStandard.ChevronStyle = MainLibrary.XPander.ChevronStyleEnum.Style1
		Me.XPanderStandard.CollapsedHighlightImage = CType(resources.GetObject("XPanderStandard.CollapsedHighlightImage"), System.Drawing.Bitmap)
		Me.XPanderStandard.CollapsedImage = CType(resources.GetObject("XPanderStandard.CollapsedImage"), System.Drawing.Bitmap)
		Me.XPanderStandard.Controls.Add(Me.chk_WriteUnreadMail)
		Me.XPanderStandard.Controls.Add(Me.btnAutoStart)
		Me.XPanderStandard.Controls.Add(Me.checkInterval)
		Me.XPanderStandard.Controls.Add(Me.Label2)
		Me.XPanderStandard.Controls.Add(Me.btnTimerStart)
		Me.XPanderStandard.Dock = System.Windows.Forms.DockStyle.Top
		Me.XPanderStandard.DockPadding.Bottom = 5
		Me.XPanderStandard.DockPadding.Left = 5
		Me.XPanderStandard.DockPadding.Right = 5
		Me.XPanderStandard.DockPadding.Top = 46
		Me.XPanderStandard.ExpandedHighlightImage = CType(resources.GetObject("XPanderStandard.ExpandedHighlightImage"), System.Drawing.Bitmap)
		Me.XPanderStandard.ExpandedImage = CType(resources.GetObject("XPanderStandard.ExpandedImage"), System.Drawing.Bitmap)
		Me.XPanderStandard.Image = CType(resources.GetObject("XPanderStandard.Image"), System.Drawing.Image)
		Me.XPanderStandard.Location = New System.Drawing.Point(2, 2)
		Me.XPanderStandard.Name = "XPanderStandard"
		Me.XPanderStandard.ShowTooltips = True
		Me.XPanderStandard.Size = New System.Drawing.Size(431, 142)
		Me.XPanderStandard.TabIndex = 25
		Me.XPanderStandard.Tag = 2
		Me.XPanderStandard.TooltipText = Nothing
		'
		'chk_WriteUnreadMail
		'
		Me.chk_WriteUnreadMail.BackColor = System.Drawing.Color.Transparent
		Me.chk_WriteUnreadMail.BackColor1 = System.Drawing.Color.Transparent
		Me.chk_WriteUnreadMail.BackColor2 = System.Drawing.Color.Transparent
		Me.chk_WriteUnreadMail.BorderNormal = False
		Me.chk_WriteUnreadMail.BorderSelected = False
		Me.chk_WriteUnreadMail.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.CheckBox
		Me.chk_WriteUnreadMail.Location = New System.Drawing.Point(12, 75)
		Me.chk_WriteUnreadMail.Name = "chk_WriteUnreadMail"
		Me.chk_WriteUnreadMail.SelectedColor1 = System.Drawing.Color.Transparent
		Me.chk_WriteUnreadMail.SelectedColor2 = System.Drawing.Color.Transparent
		Me.chk_WriteUnreadMail.Size = New System.Drawing.Size(336, 24)
		Me.chk_WriteUnreadMail.TabIndex = 13
		Me.chk_WriteUnreadMail.Text = "Anzahl der ungelesenen Mail im Login Fenster anzeigen."
		Me.chk_WriteUnreadMail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chk_WriteUnreadMail.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.chk_WriteUnreadMail.ToolTipActive = True
		Me.chk_WriteUnreadMail.ToolTipText = "Die Anzahl der bereitliegenden E-Mail wird unter Ihrem Usernamen im Anmeldefenst" & _
		"er angezeigt."
		'
		'btnAutoStart
		'
		Me.btnAutoStart.BackColor = System.Drawing.Color.Transparent
		Me.btnAutoStart.BackColor1 = System.Drawing.Color.Transparent
		Me.btnAutoStart.BackColor2 = System.Drawing.Color.Transparent
		Me.btnAutoStart.BorderNormal = False
		Me.btnAutoStart.BorderSelected = False
		Me.btnAutoStart.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.CheckBox
		Me.btnAutoStart.Location = New System.Drawing.Point(12, 43)
		Me.btnAutoStart.Name = "btnAutoStart"
		Me.btnAutoStart.SelectedColor1 = System.Drawing.Color.Transparent
		Me.btnAutoStart.SelectedColor2 = System.Drawing.Color.Transparent
		Me.btnAutoStart.Size = New System.Drawing.Size(208, 24)
		Me.btnAutoStart.TabIndex = 12
		Me.btnAutoStart.Text = "automatisch mit Windows starten "
		Me.btnAutoStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnAutoStart.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.btnAutoStart.ToolTipActive = True
		Me.btnAutoStart.ToolTipText = "Wenn aktiviert wird das Programm in den Autostart eingetragen und bei jedem Windo" & _
		"wsstart automatisch geladen."
		'
		'checkInterval
		'
		Me.checkInterval.BackColor = System.Drawing.Color.Orange
		Me.checkInterval.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.checkInterval.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.checkInterval.Location = New System.Drawing.Point(323, 111)
		Me.checkInterval.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
		Me.checkInterval.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
		Me.checkInterval.Name = "checkInterval"
		Me.checkInterval.Size = New System.Drawing.Size(46, 16)
		Me.checkInterval.TabIndex = 19
		Me.checkInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.checkInterval.Value = New Decimal(New Integer() {15, 0, 0, 0})
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Location = New System.Drawing.Point(215, 111)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(207, 17)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "Abfrage erfolgt alle                   Minuten"
		'
		'btnTimerStart
		'
		Me.btnTimerStart.BackColor = System.Drawing.Color.Transparent
		Me.btnTimerStart.BackColor1 = System.Drawing.Color.Transparent
		Me.btnTimerStart.BackColor2 = System.Drawing.Color.Transparent
		Me.btnTimerStart.BorderNormal = False
		Me.btnTimerStart.BorderSelected = False
		Me.btnTimerStart.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.CheckBox
		Me.btnTimerStart.Location = New System.Drawing.Point(12, 107)
		Me.btnTimerStart.Name = "btnTimerStart"
		Me.btnTimerStart.SelectedColor1 = System.Drawing.Color.Transparent
		Me.btnTimerStart.SelectedColor2 = System.Drawing.Color.Transparent
		Me.btnTimerStart.Size = New System.Drawing.Size(208, 24)
		Me.btnTimerStart.TabIndex = 20
		Me.btnTimerStart.Text = "Postfächer regelmäßig abfragen:"
		Me.btnTimerStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnTimerStart.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.btnTimerStart.ToolTipActive = True
		Me.btnTimerStart.ToolTipText = "Geben Sie hier ein, ob und wenn ja in welchem Intervall Ihre Postfächer abgefrag" & _
		"t werden sollen."
		'
		'TabMainServer
		'
		Me.TabMainServer.BackColor = System.Drawing.SystemColors.Control
		Me.TabMainServer.Controls.Add(Me.NavBar1)
		Me.TabMainServer.Controls.Add(Me.HoverButtonBand2)
		Me.TabMainServer.Controls.Add(Me.XPanderKonto)
		Me.TabMainServer.DockPadding.All = 5
		Me.TabMainServer.Location = New System.Drawing.Point(4, 22)
		Me.TabMainServer.Name = "TabMainServer"
		Me.TabMainServer.Size = New System.Drawing.Size(462, 426)
		Me.TabMainServer.TabIndex = 1
		Me.TabMainServer.Text = "Postfächer"
		'
		'NavBar1
		'
		Me.NavBar1.AutoText = True
		Me.NavBar1.BackColor = System.Drawing.SystemColors.Control
		Me.NavBar1.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.NavBar1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.NavBar1.BindingManager = Nothing
		Me.NavBar1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.NavBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.NavBar1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.NavBar1.Gradient = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.NavBar1.Location = New System.Drawing.Point(5, 349)
		Me.NavBar1.Name = "NavBar1"
		Me.NavBar1.Size = New System.Drawing.Size(452, 32)
		Me.NavBar1.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.NavBar1, "Navigieren Sie innerhalb der Kontoliste.")
		'
		'HoverButtonBand2
		'
		Me.HoverButtonBand2.AutoArrange = True
		Me.HoverButtonBand2.Controls.Add(Me.btnImport)
		Me.HoverButtonBand2.Controls.Add(Me.HoverGradientButton_DEL)
		Me.HoverButtonBand2.Controls.Add(Me.HoverGradientButton_ADD)
		Me.HoverButtonBand2.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.HoverButtonBand2.Location = New System.Drawing.Point(5, 381)
		Me.HoverButtonBand2.Name = "HoverButtonBand2"
		Me.HoverButtonBand2.Size = New System.Drawing.Size(452, 40)
		Me.HoverButtonBand2.TabIndex = 61
		'
		'btnImport
		'
		Me.btnImport.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
		Me.btnImport.Location = New System.Drawing.Point(5, 4)
		Me.btnImport.Name = "btnImport"
		Me.btnImport.Size = New System.Drawing.Size(147, 32)
		Me.btnImport.TabIndex = 0
		Me.btnImport.Text = "Import"
		Me.btnImport.ToolTipActive = True
		Me.btnImport.ToolTipText = "startet die Suche nach E-Mail Programmen und die darin enthaltenen Kontoinformatio" & _
		"nen."
		'
		'HoverGradientButton_DEL
		'
		Me.HoverGradientButton_DEL.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.HoverGradientButton_DEL.Location = New System.Drawing.Point(157, 4)
		Me.HoverGradientButton_DEL.Name = "HoverGradientButton_DEL"
		Me.HoverGradientButton_DEL.Size = New System.Drawing.Size(147, 32)
		Me.HoverGradientButton_DEL.TabIndex = 1
		Me.HoverGradientButton_DEL.Text = "Postfach löschen"
		Me.HoverGradientButton_DEL.ToolTipActive = True
		Me.HoverGradientButton_DEL.ToolTipText = "Der aktuelle Eintrag wird gelöscht. "
		'
		'HoverGradientButton_ADD
		'
		Me.HoverGradientButton_ADD.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.HoverGradientButton_ADD.Location = New System.Drawing.Point(309, 4)
		Me.HoverGradientButton_ADD.Name = "HoverGradientButton_ADD"
		Me.HoverGradientButton_ADD.Size = New System.Drawing.Size(147, 32)
		Me.HoverGradientButton_ADD.TabIndex = 2
		Me.HoverGradientButton_ADD.Text = "Eintrag hinzufügen"
		Me.HoverGradientButton_ADD.ToolTipActive = True
		Me.HoverGradientButton_ADD.ToolTipText = "Ein Eintrag wird der Liste hinzugefügt. Nach dem Testen der Einstellungen kann di" & _
		"eser neue Eintrag aktiviert werden."
		'
		'XPanderKonto
		'
		Me.XPanderKonto.Animated = False
		Me.XPanderKonto.AnimationTime = 100
		Me.XPanderKonto.BackColor = System.Drawing.Color.Transparent
		Me.XPanderKonto.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
		Me.XPanderKonto.CanToggle = True
		Me.XPanderKonto.CaptionCurveRadius = 15
		Me.XPanderKonto.CaptionFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
		Me.XPanderKonto.CaptionStyle = MainLibrary.XPander.CaptionStyleEnum.Style1
		Me.XPanderKonto.CaptionText = "Geben Sie hier die Daten für das abzufragende Postfach ein"
		Me.XPanderKonto.ChevronStyle = MainLibrary.XPander.ChevronStyleEnum.Style1
		Me.XPanderKonto.CollapsedHighlightImage = CType(resources.GetObject("XPanderKonto.CollapsedHighlightImage"), System.Drawing.Bitmap)
		Me.XPanderKonto.CollapsedImage = CType(resources.GetObject("XPanderKonto.CollapsedImage"), System.Drawing.Bitmap)
		Me.XPanderKonto.Controls.Add(Me.txtServerHost)
		Me.XPanderKonto.Controls.Add(Me.ServerConnect1)
		Me.XPanderKonto.Controls.Add(Me.Label5)
		Me.XPanderKonto.Controls.Add(Me.ServerDelay1)
		Me.XPanderKonto.Controls.Add(Me.Label3)
		Me.XPanderKonto.Controls.Add(Me.serverPort1)
		Me.XPanderKonto.Controls.Add(Me.HoverGradientButton_TEST)
		Me.XPanderKonto.Controls.Add(Me.HoverGradientButton_SERVER_Enabled)
		Me.XPanderKonto.Controls.Add(Me.lblHost)
		Me.XPanderKonto.Controls.Add(Me.txtServerName)
		Me.XPanderKonto.Controls.Add(Me.Label20)
		Me.XPanderKonto.Controls.Add(Me.Label12)
		Me.XPanderKonto.Controls.Add(Me.Label8)
		Me.XPanderKonto.Controls.Add(Me.Label7)
		Me.XPanderKonto.Controls.Add(Me.Label6)
		Me.XPanderKonto.Controls.Add(Me.txtServerPassword)
		Me.XPanderKonto.Controls.Add(Me.Label4)
		Me.XPanderKonto.Controls.Add(Me.txtMailAddres)
		Me.XPanderKonto.Controls.Add(Me.txtServerUserID)
		Me.XPanderKonto.Dock = System.Windows.Forms.DockStyle.Top
		Me.XPanderKonto.DockPadding.Top = 26
		Me.XPanderKonto.ExpandedHighlightImage = CType(resources.GetObject("XPanderKonto.ExpandedHighlightImage"), System.Drawing.Bitmap)
		Me.XPanderKonto.ExpandedImage = CType(resources.GetObject("XPanderKonto.ExpandedImage"), System.Drawing.Bitmap)
		Me.XPanderKonto.Location = New System.Drawing.Point(5, 5)
		Me.XPanderKonto.Name = "XPanderKonto"
		Me.XPanderKonto.ShowTooltips = True
		Me.XPanderKonto.Size = New System.Drawing.Size(452, 339)
		Me.XPanderKonto.TabIndex = 62
		Me.XPanderKonto.TooltipText = Nothing
		'
		'txtServerHost
		'
		Me.ErrorProvider1.SetError(Me.txtServerHost, "Das Feld darf nicht leer sein.")
		Me.ErrorProvider1.SetIconPadding(Me.txtServerHost, 2)
		Me.ErrorProvider2.SetIconPadding(Me.txtServerHost, 2)
		Me.txtServerHost.Location = New System.Drawing.Point(164, 103)
		Me.txtServerHost.Name = "txtServerHost"
		Me.txtServerHost.Size = New System.Drawing.Size(228, 21)
		Me.txtServerHost.TabIndex = 2
		Me.txtServerHost.Text = ""
		Me.ToolTip1.SetToolTip(Me.txtServerHost, "Geben Sie hier die Adresse des POP3 Servers ein (z.B. pop.gmx.de)")
		'
		'ServerConnect1
		'
		Me.ServerConnect1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ServerConnect1.Location = New System.Drawing.Point(164, 203)
		Me.ServerConnect1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
		Me.ServerConnect1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.ServerConnect1.Name = "ServerConnect1"
		Me.ServerConnect1.Size = New System.Drawing.Size(100, 22)
		Me.ServerConnect1.TabIndex = 5
		Me.ServerConnect1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me.ServerConnect1, "Nach wie vielen Verbindungsversuchen soll die Abfrage abgebrochen werden (3 ist e" & _
		"in guter Wert) ")
		Me.ServerConnect1.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(84, 39)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(74, 17)
		Me.Label5.TabIndex = 43
		Me.Label5.Text = "Kontoname:"
		'
		'ServerDelay1
		'
		Me.ServerDelay1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ServerDelay1.Increment = New Decimal(New Integer() {500, 0, 0, 0})
		Me.ServerDelay1.Location = New System.Drawing.Point(164, 167)
		Me.ServerDelay1.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
		Me.ServerDelay1.Minimum = New Decimal(New Integer() {5000, 0, 0, 0})
		Me.ServerDelay1.Name = "ServerDelay1"
		Me.ServerDelay1.Size = New System.Drawing.Size(100, 22)
		Me.ServerDelay1.TabIndex = 4
		Me.ServerDelay1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ServerDelay1.ThousandsSeparator = True
		Me.ToolTip1.SetToolTip(Me.ServerDelay1, "Nach wievielen Millisekunden soll der Versuch eine Verbindung aufzubauen abgebroc" & _
		"hen werden.")
		Me.ServerDelay1.Value = New Decimal(New Integer() {5000, 0, 0, 0})
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(68, 235)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(91, 17)
		Me.Label3.TabIndex = 47
		Me.Label3.Text = "Benutzername:"
		'
		'serverPort1
		'
		Me.serverPort1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.serverPort1.Location = New System.Drawing.Point(164, 135)
		Me.serverPort1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
		Me.serverPort1.Name = "serverPort1"
		Me.serverPort1.Size = New System.Drawing.Size(100, 22)
		Me.serverPort1.TabIndex = 3
		Me.serverPort1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me.serverPort1, "Die Portadresse Ihres POP3 Servers. Im Allgemeinen die 110")
		'
		'HoverGradientButton_TEST
		'
		Me.HoverGradientButton_TEST.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.HoverGradientButton_TEST.Image = CType(resources.GetObject("HoverGradientButton_TEST.Image"), System.Drawing.Image)
		Me.HoverGradientButton_TEST.Location = New System.Drawing.Point(296, 299)
		Me.HoverGradientButton_TEST.Name = "HoverGradientButton_TEST"
		Me.HoverGradientButton_TEST.Size = New System.Drawing.Size(147, 32)
		Me.HoverGradientButton_TEST.TabIndex = 8
		Me.HoverGradientButton_TEST.Text = "Einstellungen testen"
		Me.HoverGradientButton_TEST.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.HoverGradientButton_TEST.ToolTipActive = True
		Me.HoverGradientButton_TEST.ToolTipText = "Testet Ihre Einstellungen, indem ein Verbindungsaufbau und eine Postfachabfrage v" & _
		"ersucht wird. Wenn der Test erfolgreich war, kann das Konto aktiviert werden."
		'
		'HoverGradientButton_SERVER_Enabled
		'
		Me.HoverGradientButton_SERVER_Enabled.BackColor = System.Drawing.Color.Transparent
		Me.HoverGradientButton_SERVER_Enabled.BackColor1 = System.Drawing.Color.Transparent
		Me.HoverGradientButton_SERVER_Enabled.BackColor2 = System.Drawing.Color.Transparent
		Me.HoverGradientButton_SERVER_Enabled.BorderHover = False
		Me.HoverGradientButton_SERVER_Enabled.BorderNormal = False
		Me.HoverGradientButton_SERVER_Enabled.BorderSelected = False
		Me.HoverGradientButton_SERVER_Enabled.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.CheckBox
		Me.HoverGradientButton_SERVER_Enabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HoverGradientButton_SERVER_Enabled.Location = New System.Drawing.Point(8, 303)
		Me.HoverGradientButton_SERVER_Enabled.Name = "HoverGradientButton_SERVER_Enabled"
		Me.HoverGradientButton_SERVER_Enabled.OptionGroup = 1
		Me.HoverGradientButton_SERVER_Enabled.SelectedColor1 = System.Drawing.Color.Transparent
		Me.HoverGradientButton_SERVER_Enabled.SelectedColor2 = System.Drawing.Color.Transparent
		Me.HoverGradientButton_SERVER_Enabled.Size = New System.Drawing.Size(220, 24)
		Me.HoverGradientButton_SERVER_Enabled.TabIndex = 9
		Me.HoverGradientButton_SERVER_Enabled.Text = "  Kontoabfrage aktiviert"
		Me.HoverGradientButton_SERVER_Enabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.HoverGradientButton_SERVER_Enabled.ToolTipActive = True
		Me.HoverGradientButton_SERVER_Enabled.ToolTipText = "Die Abfrage des Kontos aktivieren oder vorübergehend ausschalten. Ein Konto kann " & _
		"nur aktiviert werden, wenn vorher ein positiver Test der Einstellungen vorgenomm" & _
		"en wurde."
		'
		'lblHost
		'
		Me.lblHost.AutoSize = True
		Me.lblHost.BackColor = System.Drawing.Color.Transparent
		Me.lblHost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHost.Location = New System.Drawing.Point(52, 103)
		Me.lblHost.Name = "lblHost"
		Me.lblHost.Size = New System.Drawing.Size(102, 17)
		Me.lblHost.TabIndex = 45
		Me.lblHost.Text = "Postfach (POP3):"
		'
		'txtServerName
		'
		Me.ErrorProvider1.SetError(Me.txtServerName, "Das Feld darf nicht leer sein.")
		Me.ErrorProvider1.SetIconPadding(Me.txtServerName, 2)
		Me.ErrorProvider2.SetIconPadding(Me.txtServerName, 2)
		Me.txtServerName.Location = New System.Drawing.Point(164, 39)
		Me.txtServerName.Name = "txtServerName"
		Me.txtServerName.Size = New System.Drawing.Size(228, 21)
		Me.txtServerName.TabIndex = 0
		Me.txtServerName.Text = ""
		Me.ToolTip1.SetToolTip(Me.txtServerName, "Geben Sie hier einen beliebigen Namen ein, der Ihr Konto definiert.")
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.Location = New System.Drawing.Point(64, 71)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(92, 17)
		Me.Label20.TabIndex = 73
		Me.Label20.Text = "E-Mail Adresse:"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.Location = New System.Drawing.Point(24, 203)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(131, 17)
		Me.Label12.TabIndex = 59
		Me.Label12.Text = "Verbindungsversuche:"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.Location = New System.Drawing.Point(268, 175)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(83, 17)
		Me.Label8.TabIndex = 54
		Me.Label8.Text = "Millisekunden"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.Location = New System.Drawing.Point(64, 171)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(95, 17)
		Me.Label7.TabIndex = 53
		Me.Label7.Text = "Server Timeout:"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(128, 135)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(32, 17)
		Me.Label6.TabIndex = 51
		Me.Label6.Text = "Port:"
		'
		'txtServerPassword
		'
		Me.ErrorProvider1.SetError(Me.txtServerPassword, "Das Feld darf nicht leer sein.")
		Me.ErrorProvider1.SetIconPadding(Me.txtServerPassword, 2)
		Me.ErrorProvider2.SetIconPadding(Me.txtServerPassword, 2)
		Me.txtServerPassword.Location = New System.Drawing.Point(164, 267)
		Me.txtServerPassword.Name = "txtServerPassword"
		Me.txtServerPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
		Me.txtServerPassword.Size = New System.Drawing.Size(228, 21)
		Me.txtServerPassword.TabIndex = 7
		Me.txtServerPassword.Text = ""
		Me.ToolTip1.SetToolTip(Me.txtServerPassword, "Zum Benutzernamen gehört ein Passwort und das kommt hier rein.")
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(96, 267)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(63, 17)
		Me.Label4.TabIndex = 49
		Me.Label4.Text = "Password:"
		'
		'txtMailAddres
		'
		Me.ErrorProvider1.SetError(Me.txtMailAddres, "Das Feld darf nicht leer sein.")
		Me.ErrorProvider1.SetIconPadding(Me.txtMailAddres, 2)
		Me.ErrorProvider2.SetIconPadding(Me.txtMailAddres, 2)
		Me.txtMailAddres.Location = New System.Drawing.Point(164, 71)
		Me.txtMailAddres.Name = "txtMailAddres"
		Me.txtMailAddres.Size = New System.Drawing.Size(228, 21)
		Me.txtMailAddres.TabIndex = 1
		Me.txtMailAddres.Text = ""
		Me.ToolTip1.SetToolTip(Me.txtMailAddres, "Hier kommt die eMail Adresse des Kontos hin.")
		'
		'txtServerUserID
		'
		Me.ErrorProvider1.SetError(Me.txtServerUserID, "Das Feld darf nicht leer sein.")
		Me.ErrorProvider1.SetIconPadding(Me.txtServerUserID, 2)
		Me.ErrorProvider2.SetIconPadding(Me.txtServerUserID, 2)
		Me.txtServerUserID.Location = New System.Drawing.Point(164, 235)
		Me.txtServerUserID.Name = "txtServerUserID"
		Me.txtServerUserID.Size = New System.Drawing.Size(228, 21)
		Me.txtServerUserID.TabIndex = 6
		Me.txtServerUserID.Text = ""
		Me.ToolTip1.SetToolTip(Me.txtServerUserID, "Geben Sie hier Ihren Benutzernamen (Usernamen) für Ihr Postfach ein.")
		'
		'TabPage_Main_Spam
		'
		Me.TabPage_Main_Spam.Controls.Add(Me.ucListViewBadWord)
		Me.TabPage_Main_Spam.Controls.Add(Me.HoverButtonBand3)
		Me.TabPage_Main_Spam.Controls.Add(Me.cboPrio)
		Me.TabPage_Main_Spam.Controls.Add(Me.HoverButtonBand1)
		Me.TabPage_Main_Spam.Location = New System.Drawing.Point(4, 22)
		Me.TabPage_Main_Spam.Name = "TabPage_Main_Spam"
		Me.TabPage_Main_Spam.Size = New System.Drawing.Size(462, 426)
		Me.TabPage_Main_Spam.TabIndex = 4
		Me.TabPage_Main_Spam.Text = "Spam Erkennung"
		'
		'ucListViewBadWord
		'
		Me.ucListViewBadWord.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ucListViewBadWord.CheckBoxes = True
		Me.ucListViewBadWord.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ucListViewBadWord.FullRowSelect = True
		Me.ucListViewBadWord.GridLines = True
		Me.ucListViewBadWord.HideSelection = False
		Me.ucListViewBadWord.LabelEdit = True
		Me.ucListViewBadWord.Location = New System.Drawing.Point(0, 32)
		Me.ucListViewBadWord.Name = "ucListViewBadWord"
		Me.ucListViewBadWord.Size = New System.Drawing.Size(462, 354)
		Me.ucListViewBadWord.TabIndex = 0
		Me.ucListViewBadWord.ToolTipOnLongItems = True
		Me.ucListViewBadWord.View = System.Windows.Forms.View.Details
		'
		'HoverButtonBand3
		'
		Me.HoverButtonBand3.AutoArrange = True
		Me.HoverButtonBand3.Controls.Add(Me.btnBadWord_Start)
		Me.HoverButtonBand3.Controls.Add(Me.btnBadWord_Del)
		Me.HoverButtonBand3.Controls.Add(Me.btnBadWord_Add)
		Me.HoverButtonBand3.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.HoverButtonBand3.Location = New System.Drawing.Point(0, 386)
		Me.HoverButtonBand3.Name = "HoverButtonBand3"
		Me.HoverButtonBand3.Size = New System.Drawing.Size(462, 40)
		Me.HoverButtonBand3.TabIndex = 2
		'
		'btnBadWord_Start
		'
		Me.btnBadWord_Start.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.btnBadWord_Start.Image = CType(resources.GetObject("btnBadWord_Start.Image"), System.Drawing.Image)
		Me.btnBadWord_Start.Location = New System.Drawing.Point(5, 4)
		Me.btnBadWord_Start.Name = "btnBadWord_Start"
		Me.btnBadWord_Start.Size = New System.Drawing.Size(147, 32)
		Me.btnBadWord_Start.TabIndex = 4
		Me.btnBadWord_Start.Text = "Standard"
		Me.btnBadWord_Start.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.btnBadWord_Start.ToolTipActive = True
		Me.btnBadWord_Start.ToolTipText = "Stellt den Standardwert wieder her"
		'
		'btnBadWord_Del
		'
		Me.btnBadWord_Del.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.btnBadWord_Del.Location = New System.Drawing.Point(157, 4)
		Me.btnBadWord_Del.Name = "btnBadWord_Del"
		Me.btnBadWord_Del.Size = New System.Drawing.Size(147, 32)
		Me.btnBadWord_Del.TabIndex = 3
		Me.btnBadWord_Del.Text = "Entfernen"
		Me.btnBadWord_Del.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.btnBadWord_Del.ToolTipActive = True
		Me.btnBadWord_Del.ToolTipText = "Entfernt den aktuellen Eintrag aus der Liste."
		'
		'btnBadWord_Add
		'
		Me.btnBadWord_Add.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.btnBadWord_Add.Location = New System.Drawing.Point(309, 4)
		Me.btnBadWord_Add.Name = "btnBadWord_Add"
		Me.btnBadWord_Add.Size = New System.Drawing.Size(147, 32)
		Me.btnBadWord_Add.TabIndex = 2
		Me.btnBadWord_Add.Text = "Hinzufügen"
		Me.btnBadWord_Add.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.btnBadWord_Add.ToolTipActive = True
		Me.btnBadWord_Add.ToolTipText = "Fügt der aktuellen Liste einen Eintrag hinzu."
		'
		'cboPrio
		'
		Me.cboPrio.BackColor = System.Drawing.SystemColors.Control
		Me.cboPrio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPrio.Location = New System.Drawing.Point(8, 328)
		Me.cboPrio.Name = "cboPrio"
		Me.cboPrio.Priorität = myEnums.SpamPriority.Niedrig
		Me.cboPrio.Size = New System.Drawing.Size(90, 21)
		Me.cboPrio.TabIndex = 1
		Me.cboPrio.Visible = False
		'
		'HoverButtonBand1
		'
		Me.HoverButtonBand1.AutoArrange = True
		Me.HoverButtonBand1.Controls.Add(Me.OptBtn_Spam_Subject)
		Me.HoverButtonBand1.Controls.Add(Me.OptBtn_Spam_From)
		Me.HoverButtonBand1.Controls.Add(Me.OptBtn_Spam_White)
		Me.HoverButtonBand1.Controls.Add(Me.OptBtn_Spam_Header)
		Me.HoverButtonBand1.Dock = System.Windows.Forms.DockStyle.Top
		Me.HoverButtonBand1.Location = New System.Drawing.Point(0, 0)
		Me.HoverButtonBand1.Name = "HoverButtonBand1"
		Me.HoverButtonBand1.Size = New System.Drawing.Size(462, 32)
		Me.HoverButtonBand1.TabIndex = 0
		'
		'OptBtn_Spam_Subject
		'
		Me.OptBtn_Spam_Subject.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.OptBtn_Spam_Subject.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.RadioButton
		Me.OptBtn_Spam_Subject.Location = New System.Drawing.Point(5, 4)
		Me.OptBtn_Spam_Subject.Name = "OptBtn_Spam_Subject"
		Me.OptBtn_Spam_Subject.OptionGroup = 1
		Me.OptBtn_Spam_Subject.Size = New System.Drawing.Size(108, 24)
		Me.OptBtn_Spam_Subject.TabIndex = 1
		Me.OptBtn_Spam_Subject.TabStop = True
		Me.OptBtn_Spam_Subject.Tag = "False"
		Me.OptBtn_Spam_Subject.Text = "Spam Betreff"
		Me.OptBtn_Spam_Subject.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.OptBtn_Spam_Subject.ToolTipActive = True
		Me.OptBtn_Spam_Subject.ToolTipText = "Die Liste der Wörter nach denen im Betreff der E-Mail gesucht wird um die Mail al" & _
		"s Spam zu identifizieren. "
		'
		'OptBtn_Spam_From
		'
		Me.OptBtn_Spam_From.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.OptBtn_Spam_From.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.RadioButton
		Me.OptBtn_Spam_From.Location = New System.Drawing.Point(118, 4)
		Me.OptBtn_Spam_From.Name = "OptBtn_Spam_From"
		Me.OptBtn_Spam_From.OptionGroup = 1
		Me.OptBtn_Spam_From.Size = New System.Drawing.Size(107, 24)
		Me.OptBtn_Spam_From.TabIndex = 2
		Me.OptBtn_Spam_From.TabStop = True
		Me.OptBtn_Spam_From.Tag = "False"
		Me.OptBtn_Spam_From.Text = "Spam Absender"
		Me.OptBtn_Spam_From.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.OptBtn_Spam_From.ToolTipActive = True
		Me.OptBtn_Spam_From.ToolTipText = "zeigt die Liste der Absender die als Spammer eingetragen wurden."
		'
		'OptBtn_Spam_White
		'
		Me.OptBtn_Spam_White.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.OptBtn_Spam_White.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.RadioButton
		Me.OptBtn_Spam_White.Location = New System.Drawing.Point(230, 4)
		Me.OptBtn_Spam_White.Name = "OptBtn_Spam_White"
		Me.OptBtn_Spam_White.OptionGroup = 1
		Me.OptBtn_Spam_White.Size = New System.Drawing.Size(107, 24)
		Me.OptBtn_Spam_White.TabIndex = 3
		Me.OptBtn_Spam_White.TabStop = True
		Me.OptBtn_Spam_White.Tag = "False"
		Me.OptBtn_Spam_White.Text = "Freunde Liste"
		Me.OptBtn_Spam_White.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.OptBtn_Spam_White.ToolTipActive = True
		Me.OptBtn_Spam_White.ToolTipText = "Die Liste der Absender, die niemals als Spam gemeldet werden sollen."
		'
		'OptBtn_Spam_Header
		'
		Me.OptBtn_Spam_Header.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.OptBtn_Spam_Header.ButtonType = syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.RadioButton
		Me.OptBtn_Spam_Header.Location = New System.Drawing.Point(342, 4)
		Me.OptBtn_Spam_Header.Name = "OptBtn_Spam_Header"
		Me.OptBtn_Spam_Header.OptionGroup = 1
		Me.OptBtn_Spam_Header.Size = New System.Drawing.Size(108, 24)
		Me.OptBtn_Spam_Header.TabIndex = 0
		Me.OptBtn_Spam_Header.TabStop = True
		Me.OptBtn_Spam_Header.Tag = "False"
		Me.OptBtn_Spam_Header.Text = "Header Regeln"
		Me.OptBtn_Spam_Header.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		Me.OptBtn_Spam_Header.ToolTipActive = True
		Me.OptBtn_Spam_Header.ToolTipText = "Liste der Regeln, nach denen im Header der E-Mail Spam erkannt wird."
		'
		'ErrorProvider1
		'
		Me.ErrorProvider1.ContainerControl = Me
		Me.ErrorProvider1.Icon = CType(resources.GetObject("ErrorProvider1.Icon"), System.Drawing.Icon)
		'
		'ErrorProvider2
		'
		Me.ErrorProvider2.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
		Me.ErrorProvider2.ContainerControl = Me
		Me.ErrorProvider2.Icon = CType(resources.GetObject("ErrorProvider2.Icon"), System.Drawing.Icon)
		'
		'btn_OK
		'
		Me.btn_OK.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.btn_OK.Location = New System.Drawing.Point(156, 457)
		Me.btn_OK.Name = "btn_OK"
		Me.btn_OK.Size = New System.Drawing.Size(100, 24)
		Me.btn_OK.TabIndex = 7
		Me.btn_OK.Text = "OK"
		Me.btn_OK.ToolTipActive = True
		Me.btn_OK.ToolTipText = "Übernimmt alle Änderungen und schließt das Fenster."
		'
		'btn_Cancel
		'
		Me.btn_Cancel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.btn_Cancel.Location = New System.Drawing.Point(260, 457)
		Me.btn_Cancel.Name = "btn_Cancel"
		Me.btn_Cancel.Size = New System.Drawing.Size(100, 24)
		Me.btn_Cancel.TabIndex = 8
		Me.btn_Cancel.Text = "Abbrechen"
		Me.btn_Cancel.ToolTipActive = True
		Me.btn_Cancel.ToolTipText = "Schließt das Fenster ohne die Änderungen zu übernehmen."
		'
		'btn_Edit
		'
		Me.btn_Edit.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.btn_Edit.Location = New System.Drawing.Point(364, 457)
		Me.btn_Edit.Name = "btn_Edit"
		Me.btn_Edit.Size = New System.Drawing.Size(100, 24)
		Me.btn_Edit.TabIndex = 9
		Me.btn_Edit.Text = "Übernehmen"
		Me.btn_Edit.ToolTipActive = True
		Me.btn_Edit.ToolTipText = "Übernimmt alle Änderungen, läßt aber das Optionsfenster geöffnet."
		'
		'OsNotifier1
		'
		Me.OsNotifier1.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.OsNotifier1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.OsNotifier1.ChangeInterval = 20
		Me.OsNotifier1.Location = New System.Drawing.Point(0, 488)
		Me.OsNotifier1.MessageDisplayType = syveTec.OSNotifier.MessageDisplayTypeConstants.utScroll
		Me.OsNotifier1.MessageIsLink = False
		Me.OsNotifier1.Name = "OsNotifier1"
		Me.OsNotifier1.PauseOnMouseOver = True
		Me.OsNotifier1.Size = New System.Drawing.Size(440, 24)
		Me.OsNotifier1.TabIndex = 10
		Me.OsNotifier1.TabStop = False
		'
		'HoverGradientButton1
		'
		Me.HoverGradientButton1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.HoverGradientButton1.Font = New System.Drawing.Font("Webdings", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
		Me.HoverGradientButton1.Location = New System.Drawing.Point(440, 488)
		Me.HoverGradientButton1.Name = "HoverGradientButton1"
		Me.HoverGradientButton1.Size = New System.Drawing.Size(28, 23)
		Me.HoverGradientButton1.TabIndex = 11
		Me.HoverGradientButton1.Text = "4"
		Me.HoverGradientButton1.TextQuality = syveTec.VALBEVEXEnums.TextRendering.ClearTypeGridFit
		'
		'ToolTip1
		'
		Me.ToolTip1.ShowAlways = True
		'
		'frmOptions
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(470, 512)
		Me.Controls.Add(Me.HoverGradientButton1)
		Me.Controls.Add(Me.OsNotifier1)
		Me.Controls.Add(Me.btn_Edit)
		Me.Controls.Add(Me.btn_Cancel)
		Me.Controls.Add(Me.btn_OK)
		Me.Controls.Add(Me.TabMain)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmOptions"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Einstellungen"
		Me.TabMain.ResumeLayout(False)
		Me.TabMainNotivy.ResumeLayout(False)
		Me.XPanderList1.ResumeLayout(False)
		Me.XPander1.ResumeLayout(False)
		CType(Me.NumericUpDownSpamUser, System.ComponentModel.ISupportInitialize).EndInit()
		Me.XPanderNotify.ResumeLayout(False)
		CType(Me.nud_BoxDauerEinblenden, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nud_BoxDauerAusblenden, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nud_BoxDauerAnzeige, System.ComponentModel.ISupportInitialize).EndInit()
		Me.XPanderStandard.ResumeLayout(False)
		CType(Me.checkInterval, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabMainServer.ResumeLayout(False)
		Me.HoverButtonBand2.ResumeLayout(False)
		Me.XPanderKonto.ResumeLayout(False)
		CType(Me.ServerConnect1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ServerDelay1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.serverPort1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage_Main_Spam.ResumeLayout(False)
		Me.HoverButtonBand3.ResumeLayout(False)
		Me.HoverButtonBand1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
