' Declares the options dialog, a Windows Forms form. Its controls are held as Friend WithEvents
' fields: labels, numeric up-down boxes, text boxes, tab pages, error providers, a tool tip and
' many syveTec and MainLibrary controls. Besides the controls, the form keeps its own settings
' object and message object. It also keeps collections for server settings, bad words and regular
' expressions, which start as Nothing. The constructor body only calls InitializeComponent, and
' Dispose releases the component container before passing control to the base form's cleanup.
Imports syveTec
Imports MainLibrary

Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods of this class subscribe to these controls' events with Handles
    ''' clauses. Assigning a new object to one of these fields moves those handlers to the new
    ''' object. Friend makes each control reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents OsNotifier1 As syveTec.OSNotifier
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NavBar1 As syveTec.VALBEVEXUserControl.NavBar
    Friend WithEvents CheckBox_MitSound As syveTec.VALBEVEXUserControl.HoverGradientButton
    ''' <summary>
    ''' Shadows hides the inherited Form.FormClosed event from code that refers to the form as
    ''' frmOptions. Handlers added through that type receive only what this class raises with
    ''' RaiseEvent, not the base form's own closed notification. Code holding the form as a plain
    ''' Form still sees the base event.
    ''' </summary>
    Public Shadows Event FormClosed As FormClosedEventHandler
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblHost As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nud_BoxDauerEinblenden As System.Windows.Forms.NumericUpDown
    Friend WithEvents HoverButtonBand1 As syveTec.VALBEVEXUserControl.HoverButtonBand
    Friend WithEvents XPanderList1 As MainLibrary.XPanderList
    Friend WithEvents nud_BoxDauerAusblenden As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_BoxDauerAnzeige As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox_KeepVisibleOnMouseOver As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents btnNotifyTest As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabMainNotivy As System.Windows.Forms.TabPage
    Friend WithEvents TabMainServer As System.Windows.Forms.TabPage
    Friend WithEvents btnImport As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents HoverButtonBand2 As syveTec.VALBEVEXUserControl.HoverButtonBand
    Friend WithEvents HoverGradientButton_DEL As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents HoverGradientButton_ADD As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents HoverGradientButton1 As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents btnAutoStart As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents HoverGradientButton_TEST As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents HoverGradientButton_SERVER_Enabled As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents CheckBox_DisplayPopUp As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents serverPort1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ServerDelay1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ServerConnect1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_Edit As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents txtMailAddres As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtServerName As System.Windows.Forms.TextBox
    Friend WithEvents txtServerHost As System.Windows.Forms.TextBox
    Friend WithEvents txtServerUserID As System.Windows.Forms.TextBox
    Friend WithEvents chk_WriteUnreadMail As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtServerPassword As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Because these are two separate ErrorProvider instances, a control can carry an error mark
    ''' from either one without clearing the other.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ErrorProvider2 As System.Windows.Forms.ErrorProvider
    Friend WithEvents checkInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Cancel As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents ucListViewBadWord As syveTec.VALBEVEXUserControl.ucListView
    Friend WithEvents cboPrio As POPinator.VALBEVEXUserControl.ComboBoxPriority
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnBadWord_Add As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents btnBadWord_Del As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents btnTimerStart As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents btnBadWord_Start As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents TabPage_Main_Spam As System.Windows.Forms.TabPage
    Friend WithEvents OptBtn_Spam_Subject As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents OptBtn_Spam_Header As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents OptBtn_Spam_From As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents OptBtn_Spam_White As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents btn_OK As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents HoverButtonBand3 As syveTec.VALBEVEXUserControl.HoverButtonBand
    Friend WithEvents RadioButton_SPAM_Prio_User As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents RadioButton_SPAM_Prio_Low As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_SPAM_Prio_Middle As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents XPanderNotify As MainLibrary.XPander
    Friend WithEvents RadioButton_SPAM_Prio_High As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents XPanderStandard As MainLibrary.XPander
    Friend WithEvents XPander1 As MainLibrary.XPander
    Friend WithEvents NumericUpDownSpamUser As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox_ReShowOnMouseOver As syveTec.VALBEVEXUserControl.HoverGradientButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents XPanderKonto As MainLibrary.XPander

    ''' <summary>
    ''' A public field, so any caller can read or replace it. The declaration has no New, so it
    ''' holds Nothing until some code assigns it.
    ''' </summary>
    Public taskbarNotifier2 As TaskBarNotifier

    ''' <summary>
    ''' Created by its field initializer, which runs before the constructor body. Each form instance
    ''' therefore gets its own OSMessages object.
    ''' </summary>
    Private osMsg As New syveTec.OSMessages

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Holds Nothing until assigned, so any member reading it must first give it a ListViewItem.
    ''' </summary>
    Private lvItem As System.Windows.Forms.ListViewItem
    ''' <summary>
    ''' Each dialog instance builds a fresh Settings object at construction, before
    ''' InitializeComponent runs.
    ''' </summary>
    Private m_appSettings As New POPinator.Settings
    ''' <summary>
    ''' None of these four collections has an initializer, so each stays Nothing until assigned.
    ''' Using one earlier raises a NullReferenceException.
    ''' </summary>
    Private m_SpamPhrasen As colRegExList
    Private m_OptionBadWordList As colBadWordList
    Private m_Option_RegExList As colRegExList
    Private m_ServerSettings As colPOP3ServerSettingList

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because until then every
    ''' WithEvents control field above is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed objects are disposed only when disposing is True, that is, when Dispose is
        ' called explicitly. During finalization they may already have been collected and must not
        ' be touched.
        If disposing Then
            ' components stays Nothing when the form holds no container-owned components, so this
            ' check avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the form's window handle and
        ' child controls are released in both cases.
        MyBase.Dispose(disposing)
    End Sub

#Region "propertys"


#End Region

#Region "--- Close dialog ---"


#End Region


End Class
