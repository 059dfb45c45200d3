' Connects the options form to the application settings and to the list of POP3 accounts.
' Assigning Option_AppSettings loads settings from the XML file into the controls, and reading it
' copies the controls back into that same object. Assigning Option_ServerList creates the account
' list and binds the account text boxes and NavBar1 to one CurrencyManager, with user ID and
' password stored encrypted and shown decrypted. The add, delete and import code all use
' NavBar1.BindingManager, so Option_ServerList must be assigned before any of them runs. The OK
' and Edit buttons commit the pending binding edit, save the regex and bad-word lists, and report
' the outcome through the FormClosed event.
Imports POPinator.myEnums
Imports System.Drawing.Drawing2D

Partial Public Class frmOptions
  Inherits System.Windows.Forms.Form

#Region " Windows Form-Designer - Variablen und Konstanten - Init Images"

  ''' <summary>
  ''' Walks the whole control tree depth-first. A HoverGradientButton that is not an AreaButton and
  ''' has no Tag gets the unchecked/checked image pair, so setting a Tag keeps a button's own
  ''' images. The four add/delete images are set after the loop, so they replace anything the loop
  ''' gave those buttons.
  ''' </summary>
  Private Sub InitPicture(ByVal ctrContainer As Control)
    For Each ctrl As Control In ctrContainer.Controls
      If ctrl.GetType Is GetType(syveTec.VALBEVEXUserControl.HoverGradientButton) Then

        Dim myCtrl As syveTec.VALBEVEXUserControl.HoverGradientButton
        myCtrl = CType(ctrl, syveTec.VALBEVEXUserControl.HoverGradientButton)

        If myCtrl.ButtonType <> syveTec.VALBEVEXUserControl.HoverGradientButton.HoverButtonType.AreaButton And myCtrl.Tag Is Nothing Then
          myCtrl.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("nochecked.png")
          myCtrl.ImageSelected = syveTec.clsRes.GetDLLEmbeddedBitmap("checked.png")
        End If
        myCtrl = Nothing

      End If
      ' Recurses into every control, not only buttons, so buttons inside panels and tab pages are
      ' reached too.
      Call InitPicture(ctrl)
    Next

    HoverGradientButton_ADD.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("plus20.png")
    btnBadWord_Add.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("plus20.png")

    HoverGradientButton_DEL.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("clean20.png")
    btnBadWord_Del.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("clean20.png")

  End Sub

#End Region

#Region " Property Deklarationen"

  ''' <summary>
  ''' Reading calls PullControlValues first, so the caller gets the current state of the controls in
  ''' the m_appSettings instance itself. Assigning loads from the file at AppSetting.XMLFileName, or
  ''' starts from a new Settings when that file is missing, and then fills the controls.
  ''' </summary>
  Friend Property Option_AppSettings() As Settings
    Get
      Call PullControlValues()
      Return m_appSettings
    End Get
    Set(ByVal Value As Settings)
      If System.IO.File.Exists(AppSetting.XMLFileName) Then
        Using xmlreader As New IO.StreamReader(AppSetting.XMLFileName)
          Dim useme As New Xml.Serialization.XmlSerializer(GetType(Settings))
          m_appSettings = CType(useme.Deserialize(xmlreader), Settings)
        End Using
      Else
        m_appSettings = New Settings
      End If

      Call PopulateControls()

    End Set
  End Property

  ''' <summary>
  ''' Assigning builds a new account list and calls SetupDataBinding. The getter returns that live
  ''' list, including every add, delete and edit made in this form.
  ''' </summary>
  Friend Property Option_ServerList() As colPOP3ServerSettingList
    Get
      Return m_ServerSettings
    End Get
    Set(ByVal Value As colPOP3ServerSettingList)
      m_ServerSettings = New colPOP3ServerSettingList(True)
      Call SetupDataBinding()
    End Set
  End Property

#End Region

#Region " Private Properties - Module Wide"

  ''' <summary>
  ''' Copies each setting into its control. Numeric values go through setNumericUpDown, so a value
  ''' saved outside a control's range is clamped instead of throwing.
  ''' </summary>
  Private Sub PopulateControls()
    btnTimerStart.Selected = m_appSettings.CheckEnabled
    setNumericUpDown(checkInterval, m_appSettings.CheckInterval)
    CheckBox_DisplayPopUp.Selected = m_appSettings.DisplayBox
    CheckBox_MitSound.Selected = m_appSettings.BoxWithSound
    CheckBox_KeepVisibleOnMouseOver.Selected = m_appSettings.KeepVisibleOnMouseOver
    CheckBox_ReShowOnMouseOver.Selected = m_appSettings.ReShowOnMouseOver

    Me.setNumericUpDown(nud_BoxDauerAnzeige, m_appSettings.BoxDauerAnzeige)
    Me.setNumericUpDown(nud_BoxDauerEinblenden, m_appSettings.BoxDauerEinblenden)
    Me.setNumericUpDown(nud_BoxDauerAusblenden, m_appSettings.BoxDauerAusblenden)
    propSpamWatchPriority = m_appSettings.SpamScore2Del
    btnAutoStart.Selected = m_appSettings.AutoStart
    chk_WriteUnreadMail.Selected = m_appSettings.WriteUnreadMail

  End Sub

  ''' <summary>
  ''' The reverse of PopulateControls, covering the same settings. The NumericUpDown Decimal values
  ''' are converted to Integer.
  ''' </summary>
  Private Sub PullControlValues()
    With m_appSettings
      .CheckEnabled = btnTimerStart.Selected
      .CheckInterval = CType(checkInterval.Value, Integer)

      .BoxWithSound = CheckBox_MitSound.Selected
      .KeepVisibleOnMouseOver = CheckBox_KeepVisibleOnMouseOver.Selected
      .ReShowOnMouseOver = CheckBox_ReShowOnMouseOver.Selected
      .DisplayBox = CheckBox_DisplayPopUp.Selected
      .BoxDauerAnzeige = CType(nud_BoxDauerAnzeige.Value, Integer)
      .BoxDauerAusblenden = CType(nud_BoxDauerAusblenden.Value, Integer)
      .BoxDauerEinblenden = CType(nud_BoxDauerEinblenden.Value, Integer)

      .AutoStart = btnAutoStart.Selected
      .WriteUnreadMail = chk_WriteUnreadMail.Selected
      .SpamScore2Del = propSpamWatchPriority
    End With

  End Sub

  ''' <summary>
  ''' NumericUpDown.Value throws ArgumentOutOfRangeException outside Minimum..Maximum, so the value
  ''' is clamped first. For example, with Maximum 60 a stored 300 becomes 60. Because value is
  ''' ByRef, the clamped number also goes back to the argument passed in.
  ''' </summary>
  Private Sub setNumericUpDown(ByVal nud As NumericUpDown, ByRef value As Integer)

    If value > nud.Maximum Then
      value = CType(nud.Maximum, Integer)
    ElseIf value < nud.Minimum Then
      value = CType(nud.Minimum, Integer)
    End If
    nud.Value = value

  End Sub

  ''' <summary>
  ''' All bindings use m_ServerSettings as their source, so they follow one position. Format and
  ''' Parse on the UserID and Password bindings convert between the encrypted text in the list and
  ''' the plain text in the boxes.
  ''' </summary>
  Private Sub SetupDataBinding()
    Dim b As System.Windows.Forms.Binding
    Dim b2 As System.Windows.Forms.Binding

    b2 = txtServerUserID.DataBindings.Add("Text", m_ServerSettings, "UserID")
    b = txtServerPassword.DataBindings.Add("Text", m_ServerSettings, "Password")

    AddHandler b.Format, AddressOf encryptedBinding_Format
    AddHandler b2.Format, AddressOf encryptedBinding_Format

    AddHandler b.Parse, AddressOf encryptedBinding_Parse
    AddHandler b2.Parse, AddressOf encryptedBinding_Parse

    txtServerHost.DataBindings.Add("Text", m_ServerSettings, "Host")
    txtServerName.DataBindings.Add("Text", m_ServerSettings, "ServerName")
    txtMailAddres.DataBindings.Add("Text", m_ServerSettings, "eMailAdresse")
    serverPort1.DataBindings.Add("Text", m_ServerSettings, "Port")
    ServerDelay1.DataBindings.Add("Value", m_ServerSettings, "networkDelay")
    ServerConnect1.DataBindings.Add("Text", m_ServerSettings, "ConnectTry")
    HoverGradientButton_SERVER_Enabled.DataBindings.Add("Selected", m_ServerSettings, "Enabled")
    ' BindingContext returns the same CurrencyManager for the same data source, so moving in
    ' NavBar1 moves every bound control with it.
    NavBar1.BindingManager = CType(Me.BindingContext(m_ServerSettings), CurrencyManager)

    ' With no accounts there is nothing to edit, so the account panel starts disabled.
    If m_ServerSettings.Count = 0 Then XPanderKonto.Enabled = False

  End Sub

  ''' <summary>
  ''' Runs when the navigator updates. It revalidates the fields and enables the account panel only
  ''' when a manager exists and holds at least one account.
  ''' </summary>
  Private Sub navigateServers_UIUpdateNotification(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavBar1.UIUpdateNotification
    Call KontoValidate()
    If NavBar1.BindingManager IsNot Nothing Then
      If NavBar1.BindingManager.Count = 0 Then
        XPanderKonto.Enabled = False
      Else
        XPanderKonto.Enabled = True
      End If
    Else
      XPanderKonto.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' List to control: decrypts for display. In VB string comparison, Nothing equals String.Empty,
  ''' so null and empty values pass through unchanged.
  ''' </summary>
  Private Sub encryptedBinding_Format(ByVal sender As Object, ByVal e As ConvertEventArgs)
    Dim c As Security = New Security
    If CType(e.Value, String) <> String.Empty Then _
    e.Value = c.DecryptText(CType(e.Value, String))
  End Sub

  ''' <summary>
  ''' Control to list: encrypts before the value is stored. A box that has been cleared is stored as
  ''' an empty string, not as an encrypted empty string.
  ''' </summary>
  Private Sub encryptedBinding_Parse(ByVal sender As Object, ByVal e As ConvertEventArgs)
    Dim c As Security = New Security
    If CType(e.Value, String) <> String.Empty Then _
    e.Value = c.EncryptText(CType(e.Value, String))
  End Sub

  ''' <summary>
  ''' Adds a disabled account with defaults: delay 1000, 3 connect tries and port 110. Its
  ''' credentials are encrypted empty strings, so the Format handler can decrypt them. Add returns
  ''' the new index, and after Refresh the position moves there so the new entry shows for editing.
  ''' </summary>
  Private Sub btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverGradientButton_ADD.Click
    Dim sec As New Security
    Dim newpop As clsPOP3ServerSetting
    newpop = New clsPOP3ServerSetting
    With newpop
      .networkDelay = 1000
      .ConnectTry = 3
      .Host = ""
      .Port = 110
      .Password = sec.EncryptText("")
      .UserID = sec.EncryptText("")
      .ServerName = ""
      .Enabled = False
    End With
    With Me.m_ServerSettings
      Dim idx As Integer
      idx = .Add(newpop)
      NavBar1.BindingManager.Refresh()
      NavBar1.BindingManager.Position = idx
    End With
  End Sub

  Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoverGradientButton_DEL.Click
    If NavBar1.BindingManager IsNot Nothing Then
      If NavBar1.BindingManager.Count > 0 Then
        ' The manager does not move its position back when the list shrinks, so deleting the last
        ' entry first moves to the one before it.
        Dim pos As Integer = NavBar1.BindingManager.Position
        If pos = NavBar1.BindingManager.Count - 1 Then NavBar1.BindingManager.Position = pos - 1
        NavBar1.BindingManager.RemoveAt(pos)
        Application.DoEvents()
        ' Refresh makes the bound controls re-read the list, so they show the entry that is now at
        ' the current position.
        NavBar1.BindingManager.Refresh()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Shared by five text boxes. Edits to serverPort1 do not run this handler.
  ''' </summary>
  Private Sub ServerTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles txtServerPassword.TextChanged, txtServerHost.TextChanged, txtServerUserID.TextChanged, txtMailAddres.TextChanged, txtServerName.TextChanged
    TestButtonEnabled()
    KontoValidate()
  End Sub

  ''' <summary>
  ''' The test button is enabled only when password, host, port and user ID are all non-empty.
  ''' </summary>
  Private Sub TestButtonEnabled()
    If txtServerPassword.Text.Equals(String.Empty) = False And _
    txtServerHost.Text.Equals(String.Empty) = False And _
    serverPort1.Text.Equals(String.Empty) = False And _
    txtServerUserID.Text.Equals(String.Empty) = False Then
      HoverGradientButton_TEST.Enabled = True
    Else
      HoverGradientButton_TEST.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' Checks only TextBoxes that are direct children of XPanderKonto. The exact-type test also skips
  ''' TextBox subclasses. An empty box gets the not-empty error, and a filled box has that error
  ''' cleared. The mail box also gets ValidEmailAddress's result as its ErrorProvider2 text, and
  ''' ErrorProvider shows no icon for an empty string.
  ''' </summary>
  Private Sub KontoValidate()
    For Each ctrl As Control In XPanderKonto.Controls
      If (ctrl.GetType Is GetType(TextBox)) Then
        Dim txtBox As TextBox
        txtBox = CType(ctrl, TextBox)

        If txtBox.TextLength > 0 Then
          ErrorProvider1.SetError(txtBox, String.Empty)
          If txtBox.Name.Equals(txtMailAddres.Name) Then
            ErrorProvider2.SetIconAlignment(txtBox, ErrorIconAlignment.MiddleRight)
            ErrorProvider2.SetError(txtBox, ValidEmailAddress(txtBox.Text))
          End If
        Else
          ErrorProvider1.SetIconAlignment(txtBox, ErrorIconAlignment.MiddleRight)
          ErrorProvider1.SetError(txtBox, "Das Eingabefeld darf nicht leer sein!")
        End If

      End If
    Next

  End Sub

  Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
    Cursor.Current = Cursors.WaitCursor
    ' Reports Cancel through the form's FormClosed event, which carries a DialogResult. The form
    ' is not closed here.
    RaiseEvent FormClosed(DialogResult.Cancel)
  End Sub

  ''' <summary>
  ''' Handles both OK and Edit. EndCurrentEdit pushes any half-edited account field into the list
  ''' before the caller reads it. Both buttons save the two lists. OK then raises OK and drops the
  ''' list references, while Edit raises Ignore and keeps them.
  ''' </summary>
  Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_OK.Click, btn_Edit.Click
    Cursor.Current = Cursors.WaitCursor
    If NavBar1.BindingManager IsNot Nothing Then
      NavBar1.BindingManager.EndCurrentEdit()
    End If
    With Me
      .m_Option_RegExList.SaveXML()
      .m_OptionBadWordList.SaveXML()

      Dim btn As syveTec.VALBEVEXUserControl.HoverGradientButton
      btn = CType(sender, syveTec.VALBEVEXUserControl.HoverGradientButton)

      Select Case btn.Name
        Case btn_OK.Name
          RaiseEvent FormClosed(DialogResult.OK)
          .m_Option_RegExList = Nothing
          .m_OptionBadWordList = Nothing
        Case btn_Edit.Name
          RaiseEvent FormClosed(DialogResult.Ignore)
      End Select
    End With
  End Sub

  Private Sub frmOptions_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    ' Stores the position that frmOptions_Load restores the next time the form opens.
    POPinator.AppSetting.OptionFormPos = Me.Location
  End Sub

  Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
    MessageBox.Show(ImportKonten())
  End Sub

  ''' <summary>
  ''' Runs the three imports in order and joins their messages one per line. An import whose
  ''' registry key is absent returns Nothing, which adds only an empty line. New accounts go into
  ''' m_ServerSettings through KontoAdd. openKonten switches to the server tab.
  ''' </summary>
  Public Function ImportKonten(ByVal openKonten As Boolean) As String

    Dim builder As New System.Text.StringBuilder()
    builder.Append(OutlookImport() & vbNewLine)
    builder.Append(OutlookXPImport() & vbNewLine)
    builder.Append(OutlookExpressImport() & vbNewLine)

    builder.Append(vbNewLine)
    builder.Append("Bitte vervollständigen Sie die Kontodaten mit dem Passwort" & _
                   " und testen Sie die Einstellungen über den Schalter 'Einstellungen testen'. " & _
                   "Danach kann das Konto aktiviert und abgefragt werden.")

    If openKonten Then
      TabMain.SelectedTab = TabMainServer
    End If

    Return builder.ToString

  End Function

  Public Function ImportKonten() As String
    Return ImportKonten(False)
  End Function

  ''' <summary>
  ''' Reads each account subkey as string values, trimming trailing null characters. A missing value
  ''' makes CStr return Nothing, and the TrimEnd call then throws. The Catch swallows that, so the
  ''' account is skipped. The port defaults to 110. The password starts as an encrypted empty
  ''' string, and imported accounts are enabled.
  ''' </summary>
  Private Function OutlookImport() As String

    Dim count As Integer
    Dim msg As String

    Dim Path2Reg As String = "Software\Microsoft\Office\Outlook\OMI Account Manager\Accounts\"
    Dim regKey As Microsoft.Win32.RegistryKey

    regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Path2Reg)
    If regKey Is Nothing = False Then
      Dim SubKeyName As String

      For Each SubKeyName In regKey.GetSubKeyNames()

        Dim regSubKey As Microsoft.Win32.RegistryKey
        regSubKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Path2Reg & SubKeyName)

        Try
          Dim sec As New Security
          Dim newpop As clsPOP3ServerSetting
          newpop = New clsPOP3ServerSetting
          With newpop
            'Outlook Settings
            .eMailAdresse = CStr(regSubKey.GetValue("Email")).TrimEnd(vbNullChar)
            .ServerName = CStr(regSubKey.GetValue("Account Name")).TrimEnd(vbNullChar)
            .Host = CStr(regSubKey.GetValue("POP3 Server")).TrimEnd(vbNullChar)
            .Port = CInt(regSubKey.GetValue("POP3 Port", 110))

            Dim UsrID As String = CStr(regSubKey.GetValue("POP3 User Name")).TrimEnd(vbNullChar)

            'POPinator
            .UserID = sec.EncryptText(UsrID)
            .Password = sec.EncryptText(String.Empty)
            .Enabled = True
          End With

          ' KontoAdd returns True only for a newly added account, so duplicates are not counted.
          Dim brtrn As Boolean = Me.KontoAdd(newpop)
          If brtrn Then count = count + 1

        Catch ex As Exception
        End Try
        regSubKey.Close()
      Next
      regKey.Close()
      msg = String.Format("Es wurden {0} Outlook5 Konten hinzugefügt", count.ToString)
      Return msg
    End If
  End Function

  ''' <summary>
  ''' These account values are stored as binary Unicode, so they are decoded from Byte() before
  ''' trimming. A value that is not binary fails the cast, and that account is skipped by the Catch.
  ''' </summary>
  Private Function OutlookXPImport() As String

    Dim count As Integer
    Dim msg As String

    Dim Path2Reg As String = "Software\Microsoft\Windows NT\CurrentVersion\Windows Messaging Subsystem\Profiles\Outlook\9375CFF0413111d3B88A00104B2A6676\"
    Dim regKey As Microsoft.Win32.RegistryKey

    regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Path2Reg)
    ' return null if key not present
    If regKey Is Nothing = False Then

      Dim subKeyName As String
      For Each subKeyName In regKey.GetSubKeyNames()

        Dim regSubKey As Microsoft.Win32.RegistryKey
        regSubKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Path2Reg & subKeyName)

        Dim setting As String
        ' Only subkeys holding a value named Email are imported. The name test ignores case, and
        ' registry value names are unique within a key, so each subkey adds at most one account.
        For Each setting In regSubKey.GetValueNames()
          If String.Compare(setting, "Email", True) = 0 Then
            Try
              Dim sec As New Security
              Dim newpop As clsPOP3ServerSetting
              newpop = New clsPOP3ServerSetting
              With newpop
                'Outlook Settings
                .eMailAdresse = System.Text.Encoding.Unicode.GetString(CType(regSubKey.GetValue("Email"), Byte())).TrimEnd(vbNullChar)
                .ServerName = System.Text.Encoding.Unicode.GetString(CType(regSubKey.GetValue("Account Name"), Byte())).TrimEnd(vbNullChar)
                .Host = System.Text.Encoding.Unicode.GetString(CType(regSubKey.GetValue("POP3 Server"), Byte())).TrimEnd(vbNullChar)
                .Port = CInt(regSubKey.GetValue("POP3 Port", 110))

                Dim UsrID As String
                UsrID = System.Text.Encoding.Unicode.GetString(CType(regSubKey.GetValue("POP3 User"), Byte())).TrimEnd(vbNullChar)

                'POPinator
                .UserID = sec.EncryptText(UsrID)
                .Password = sec.EncryptText(String.Empty)
                .Enabled = True
              End With

              Dim brtrn As Boolean = Me.KontoAdd(newpop)
              If brtrn Then count = count + 1

            Catch ex As Exception
            End Try
          End If
        Next
        regSubKey.Close()
      Next
      regKey.Close()
      msg = String.Format("Es wurden {0} Outlook 2002/XP Konten hinzugefügt", count.ToString)
      Return msg
    End If
  End Function

  ''' <summary>
  ''' Only subkeys with a non-empty POP3 Server value are imported. The mail address comes from SMTP
  ''' Email Address. These accounts are added disabled, unlike the two Outlook imports.
  ''' </summary>
  Private Function OutlookExpressImport() As String

    Dim count As Integer
    Dim msg As String

    Dim Path2Reg As String = "Software\Microsoft\Internet Account Manager\Accounts\"
    Dim regKey As Microsoft.Win32.RegistryKey

    regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Path2Reg)
    ' return null if key not present
    If regKey Is Nothing = False Then

      Dim SubKey, subKeyName As String

      For Each subKeyName In regKey.GetSubKeyNames()
        Dim regSubKey As Microsoft.Win32.RegistryKey
        regSubKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Path2Reg & subKeyName)
        SubKey = CStr(regSubKey.GetValue("POP3 Server", String.Empty)).TrimEnd(vbNullChar)

        If SubKey.Equals(String.Empty) = False Then
          Dim sec As New Security
          Dim newpop As clsPOP3ServerSetting
          newpop = New clsPOP3ServerSetting
          With newpop
            'Outlook Settings
            .eMailAdresse = CStr(regSubKey.GetValue("SMTP Email Address")).TrimEnd(vbNullChar)
            .ServerName = CStr(regSubKey.GetValue("Account Name")).TrimEnd(vbNullChar)
            .Host = CStr(regSubKey.GetValue("POP3 Server")).TrimEnd(vbNullChar)
            .Port = CInt(regSubKey.GetValue("POP3 Port", 110))

            Dim UsrID As String = CStr(regSubKey.GetValue("POP3 User Name")).TrimEnd(vbNullChar)

            'POPinator
            .UserID = sec.EncryptText(UsrID)
            .Password = sec.EncryptText(String.Empty)
            .Enabled = False
          End With

          Dim brtrn As Boolean = Me.KontoAdd(newpop)
          If brtrn Then count = count + 1

        End If
        regSubKey.Close()
      Next
      regKey.Close()
      msg = String.Format("Es wurden {0} Outlook Express Konten hinzugefügt", count.ToString)
      Return msg
    End If
  End Function

  ''' <summary>
  ''' An account counts as a duplicate when its stored (encrypted) UserID and its Host both match an
  ''' existing entry by ordinal, case-sensitive Equals. On a duplicate the function ends without a
  ''' Return, so it yields False. After an add, Refresh updates the navigator's count, but the
  ''' position does not move.
  ''' </summary>
  Private Function KontoAdd(ByVal newPOP As clsPOP3ServerSetting) As Boolean
    Dim found As Boolean
    For Each POP3 As clsPOP3ServerSetting In Me.m_ServerSettings
      If POP3.UserID.Equals(newPOP.UserID) = True And _
      POP3.Host.Equals(newPOP.Host) = True Then
        found = True
        Exit For
      End If
    Next

    If Not found Then
      Dim idx As Integer
      idx = Me.m_ServerSettings.Add(newPOP)
      NavBar1.BindingManager.Refresh()
      Return True
    End If

  End Function


  ''' <summary>
  ''' Builds a fresh notifier and shows it using the current, possibly unsaved control values: the
  ''' two mouse-over options and the three durations, passed in the order Einblenden, Anzeige,
  ''' Ausblenden. This lets the user preview choices before pressing OK. The sound plays only when
  ''' its option is selected.
  ''' </summary>
  Private Sub Button_PopUpTest_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotifyTest.Click
    Me.taskbarNotifier2 = New TaskBarNotifier
    With Me.taskbarNotifier2
      .SetBackgroundBitmap(Tools.GetEmbeddedBitmap4Me("skin4.png"), Color.FromArgb(189, 243, 255))
      .SetCloseBitmap(Tools.GetEmbeddedBitmap4Me("close2.png"), Color.FromArgb(255, 0, 255), New Point(300, 41))
      .TitleRectangle = New Rectangle(125, 52, 175, 16)
      .TextRectangle = New Rectangle(115, 68, 199, 57)
      .CloseButtonClickEnabled = True
      .TitleClickEnabled = False
      .TextClickEnabled = True
      .DrawTextFocusRect = False

      .KeepVisibleOnMouseOver = CheckBox_KeepVisibleOnMouseOver.Selected
      .ReShowOnMouseOver = CheckBox_ReShowOnMouseOver.Selected

      .Show("Hier sollte der Titel stehen", "Hier steht evtl. der Inhalt", _
        CType(nud_BoxDauerEinblenden.Value, Integer), _
        CType(nud_BoxDauerAnzeige.Value, Integer), _
        CType(nud_BoxDauerAusblenden.Value, Integer))
    End With

    If CheckBox_MitSound.Selected = True Then
      myWav.WinWav.PlayWavResource("hallopost8.wav")
    End If
  End Sub

  ''' <summary>
  ''' Hooked to Click. The test button follows the popup option's Selected state.
  ''' </summary>
  Private Sub CheckBox_DisplayPopUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DisplayPopUp.Click
    btnNotifyTest.Enabled = CheckBox_DisplayPopUp.Selected
  End Sub

  ''' <summary>
  ''' Sets images and the saved position first. It then creates both lists and loads the subject
  ''' list with its option button selected, so the list view is filled when the form opens.
  ''' </summary>
  Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Call InitPicture(Me)

    Me.Location = AppSetting.OptionFormPos

    XPander1.Collapse()
    Me.m_Option_RegExList = New colRegExList(True)
    Me.m_OptionBadWordList = New colBadWordList(True)

    OptBtn_Spam_Subject.Selected = True
    Load_BadWordList(SpamPath.spSubject)

    Me.OsNotifier1.DisplayMessages(GetMsgs(0))

  End Sub

  ''' <summary>
  ''' Fills each of the two tab pages with a diagonal gradient over its full size. The brush is
  ''' disposed after every paint.
  ''' </summary>
  Private Sub TabPage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TabMainServer.Paint, TabMainNotivy.Paint
    Dim myTabPage As TabPage
    myTabPage = CType(sender, TabPage)

    Dim rec As New RectangleF(0, 0, myTabPage.Width, myTabPage.Height)
    Dim br As New LinearGradientBrush(rec, _
                                                  Color.FromArgb(123, 162, 231), _
                                                  Color.FromArgb(99, 117, 214), LinearGradientMode.ForwardDiagonal)
    e.Graphics.FillRectangle(br, rec)
    br.Dispose()

  End Sub

#End Region

#Region " Preview Show Manuell help"

  ''' <summary>
  ''' Each spam option button loads its matching list and shows its help text.
  ''' </summary>
  Private Sub OptBtn_Spam_Subject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptBtn_Spam_Subject.Click
    Load_BadWordList(SpamPath.spSubject)
    Me.OsNotifier1.DisplayMessage(HelpMessage(OptBtn_Spam_Subject))
  End Sub
  Private Sub OptBtn_Spam_From_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptBtn_Spam_From.Click
    Load_BadWordList(SpamPath.spFrom)
    OsNotifier1.DisplayMessage(HelpMessage(OptBtn_Spam_From))
  End Sub
  Private Sub OptBtn_Spam_White_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptBtn_Spam_White.Click
    Load_BadWordList(SpamPath.WhiteList)
    OsNotifier1.DisplayMessage(HelpMessage(OptBtn_Spam_White))
  End Sub
  ''' <summary>
  ''' Shows the regex rules instead of a bad-word list. Add, delete, start and label editing are
  ''' switched off. The Tag records which list is displayed. Each item's Tag holds its clsRegEx
  ''' object.
  ''' </summary>
  Private Sub OptBtn_Spam_Header_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptBtn_Spam_Header.Click
    OsNotifier1.DisplayMessage(HelpMessage(OptBtn_Spam_Header))

    btnBadWord_Add.Enabled = False
    btnBadWord_Del.Enabled = False
    btnBadWord_Start.Enabled = False

    With Me.ucListViewBadWord
      .Clear()
      .LabelEdit = False
      .Columns.Add(" Regel (RegEx) im Headertest", .Width - 120, HorizontalAlignment.Left)
      .Columns.Add(" Priorität", 90, HorizontalAlignment.Left)
      .Tag = SpamPath.RegEx
      .BeginUpdate()
      Dim objRegEx As clsRegEx

      For Each objRegEx In Me.m_Option_RegExList
        Dim lvi As New ListViewItem()
        With lvi
          .Text = objRegEx.Description
          .Checked = objRegEx.Active
          .SubItems.Add(objRegEx.Priority.ToString)
          .Tag = objRegEx
        End With
        Me.ucListViewBadWord.Items.Add(lvi)
      Next
      ucListViewBadWord.SortColumn(0)
      ' Width -2 makes the ListView size the last column to fill the rest of the view. BeginUpdate
      ' and EndUpdate around the loop hold off redrawing until every item has been added.
      Me.ucListViewBadWord.Columns(Me.ucListViewBadWord.Columns.Count - 1).Width = -2
      .EndUpdate()
    End With
  End Sub

#End Region

End Class
