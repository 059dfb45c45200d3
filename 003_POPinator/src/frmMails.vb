' Declares the fields of a mail-list window: a list view whose column headers are named for
' sender, subject, recipient, size, account and attachments, plus expandable side panels, a body
' text box, hover-button bands, menu items, image lists and a status bar. Nearly all controls are
' WithEvents fields, so handler methods in other parts of this partial class can bind to them with
' Handles clauses. The constructor builds the controls through InitializeComponent. Dispose writes
' the window's size and position to Main.AppSetting before releasing the components container. A
' kernel32 working-set function is declared for the class to call.
Imports MainLibrary
Imports syveTec

Partial Public Class frmMails
	Inherits System.Windows.Forms.Form

	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents XPanderList1 As MainLibrary.XPanderList

	''' <summary>
	''' The delegate is created once with the form and kept in a field, so the same instance can be
	''' given to both AddHandler and RemoveHandler; RemoveHandler only detaches a delegate equal to
	''' one that was added.
	''' </summary>
	Private EinzelKontenHandler As New EventHandler(AddressOf Me.EinzelkontenMenuItemClick)
	Friend WithEvents XPanderKonten As MainLibrary.XPander
	Friend WithEvents XPanderDetails As MainLibrary.XPander
	Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
	Friend WithEvents lvw1 As syveTec.VALBEVEXUserControl.ucListView
	Friend WithEvents clm2Del As System.Windows.Forms.ColumnHeader
	Friend WithEvents clmFrom As System.Windows.Forms.ColumnHeader
	Friend WithEvents clmSubject As System.Windows.Forms.ColumnHeader
	Friend WithEvents clmTo As System.Windows.Forms.ColumnHeader
	Friend WithEvents clmByte As System.Windows.Forms.ColumnHeader
	Friend WithEvents clmKonto As System.Windows.Forms.ColumnHeader
	Friend WithEvents HoverButtonBand1 As syveTec.VALBEVEXUserControl.HoverButtonBand
	Friend WithEvents btn_ReadAll As syveTec.VALBEVEXUserControl.HoverGradientButton
	Friend WithEvents btn_DelAll As syveTec.VALBEVEXUserControl.HoverGradientButton
	Friend WithEvents btn_OpenClient As syveTec.VALBEVEXUserControl.HoverGradientButton
	Friend WithEvents btn_Option As syveTec.VALBEVEXUserControl.HoverGradientButton
	Friend WithEvents HoverGradientButton_CTXMenu As syveTec.VALBEVEXUserControl.HoverGradientButton
	Friend WithEvents grdButton_Show_OK As syveTec.VALBEVEXUserControl.HoverGradientButton
	Friend WithEvents grdButton_Show_Spam As syveTec.VALBEVEXUserControl.HoverGradientButton
	Friend WithEvents grdButton_Show_All As syveTec.VALBEVEXUserControl.HoverGradientButton
	Friend WithEvents grdButton_Show_Del As syveTec.VALBEVEXUserControl.HoverGradientButton
	Friend WithEvents ImageList_State As System.Windows.Forms.ImageList
	Friend WithEvents ImageListListView As System.Windows.Forms.ImageList
	Friend WithEvents HoverButtonBand_ListTab As syveTec.VALBEVEXUserControl.HoverButtonBand
	''' <summary>
	''' Container for designer-created components; Dispose releases it when disposing is True.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	Friend WithEvents PanelRightTop As System.Windows.Forms.Panel
	Friend WithEvents XPanderBody As MainLibrary.XPander
	Friend WithEvents BodyText1 As ucRichTextBox
	Private lvItem As System.Windows.Forms.ListViewItem
	Friend WithEvents PanelRight As System.Windows.Forms.Panel
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	''' <summary>
	''' Not declared WithEvents, so no Handles clause can target this field; its events could only
	''' be wired with AddHandler.
	''' </summary>
	Friend progress1 As ProgressStatus
	Friend WithEvents XPanderAufgaben As MainLibrary.XPander
	Friend WithEvents mnuHelp_Reg As syveTec.ucMenuItem
	Friend WithEvents mnuHelp_Help As syveTec.ucMenuItem
	Friend WithEvents mnuMain_Datei As syveTec.ucMenuItem
	Friend WithEvents mnuDatei_Exit As syveTec.ucMenuItem
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	Friend WithEvents mnuView_Tipps As syveTec.ucMenuItem
	Friend WithEvents OsNotifier1 As syveTec.OSNotifier
	Friend WithEvents placeholder1 As System.Windows.Forms.StatusBarPanel
	Friend WithEvents placeholder2 As System.Windows.Forms.StatusBarPanel
	Friend WithEvents btn_OFF As syveTec.VALBEVEXUserControl.HoverGradientButton
	Friend WithEvents mnuDatei_Client As syveTec.ucMenuItem
	Friend WithEvents mnuDatei_Del As syveTec.ucMenuItem
	''' <summary>
	''' Boolean fields start False unless initialized, so lvwInUse begins False, while osExit is
	''' explicitly False and SizeSetting is the only flag here that starts True.
	''' </summary>
	Private lvwInUse As Boolean
	Friend osExit As Boolean = False
	''' <summary>
	''' A constant of six spaces.
	''' </summary>
	Private Const PicSpace As String = "      "
	Private SizeSetting As Boolean = True
	Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
	Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
	Friend WithEvents mnuDatei_ReadAll As syveTec.ucMenuItem
	Friend WithEvents mnuEdit_White As syveTec.ucMenuItem
	Friend WithEvents ImageList_Menu As System.Windows.Forms.ImageList
	Friend WithEvents mnuEdit_View As syveTec.ucMenuItem
	Friend WithEvents mnuMain_Edit As syveTec.ucMenuItem
	Friend WithEvents mnuDatei_Close As syveTec.ucMenuItem
	Friend WithEvents mnuEdit_Role As syveTec.ucMenuItem
	Friend WithEvents mnuMain_Help As syveTec.ucMenuItem
	Friend WithEvents MenuItem2 As syveTec.ucMenuItem
	Friend WithEvents mnuView_Status As syveTec.ucMenuItem
	Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
	Friend WithEvents mnuView_BereichAus As syveTec.ucMenuItem
	Friend WithEvents mnuView_BereichLinks As syveTec.ucMenuItem
	Friend WithEvents mnuView_BereichRechts As syveTec.ucMenuItem
	Friend WithEvents mnuView_Bereich As syveTec.ucMenuItem
	Friend WithEvents MenuItem1 As syveTec.ucMenuItem
	Friend WithEvents mnuEdit_Del As syveTec.ucMenuItem
	Friend WithEvents mnuEdit_From As syveTec.ucMenuItem
	Friend WithEvents mnuEdit_Subject As syveTec.ucMenuItem
	Friend WithEvents mnuMain_Extras As syveTec.ucMenuItem
	Friend WithEvents mnuExtras_ListClear As syveTec.ucMenuItem
	Friend WithEvents mnuExtras_SpamTest As syveTec.ucMenuItem
	Friend WithEvents mnuExtras_Option As syveTec.ucMenuItem
	Friend WithEvents mnuMain_View As syveTec.ucMenuItem
	Friend WithEvents mnuView_Spam As syveTec.ucMenuItem
	Friend WithEvents mnuView_Del As syveTec.ucMenuItem
	Friend WithEvents mnuView_OK As syveTec.ucMenuItem
	Friend WithEvents mnuView_All As syveTec.ucMenuItem
	Friend WithEvents clmAtt As System.Windows.Forms.ColumnHeader
	Friend WithEvents mnuDatei_ReadOne As syveTec.ucMenuItem
	Friend WithEvents mnuHelp_Info As syveTec.ucMenuItem
	Friend WithEvents zzmnu_4 As syveTec.ucMenuItem
	Friend WithEvents zzmnu_3 As syveTec.ucMenuItem
	Friend WithEvents zzmnu_2 As syveTec.ucMenuItem
	Friend WithEvents zzmnu_1 As syveTec.ucMenuItem

	''' <summary>
	''' Win32 call that sets a process's minimum and maximum working-set sizes. With Auto, the
	''' runtime picks the ANSI or Unicode entry point, and the Integer result is nonzero on success.
	''' </summary>
	Private Declare Auto Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal hProcess As IntPtr, ByVal dwMinimumWorkingSetSize As Integer, ByVal dwMaximumWorkingSetSize As Integer) As Integer

#Region " Windows Form Designer generated code "

	'Das Formular überschreibt den Löschvorgang der Basisklasse
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' Runs on every Dispose call, including disposing = False, and before the base class tears
		' the form down, so Size and Location are read while the form still holds them.
		Main.AppSetting.MailFormSize = Me.Size
		Main.AppSetting.MailFormPos = Me.Location
		' Managed components are released only on an explicit dispose; on the finalizer path they
		' may already have been collected.
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		' The base call comes last so that the settings above are read before the form's handle
		' and child controls are released.
		MyBase.Dispose(disposing)
	End Sub

	Public Sub New()
		' The base Form is constructed first, and InitializeComponent then creates and lays out
		' every control declared above, so code in this constructor that uses those controls must
		' come after that call.
		MyBase.New()

		'Aufruf für Windows Form-Designer erforderlich.
		InitializeComponent()
		'Hinzufügen von Initialisierungen nach dem InitializeComponent()-Aufruf hinzufügen
	End Sub

#End Region

End Class
