' Maintains the options dialog's spam-list editor, the spam-value presets, the per-tab help
' messages and the expander panels. ucListViewBadWord.Tag holds the SpamPath currently shown, and
' every list handler reads it to choose between clsRegEx and clsBadWord rows. Rows keep their
' backing object in Tag, so edits to the checkbox, label or priority are written straight into
' m_OptionBadWordList. A single priority combo, cboPrio, is laid over the clicked cell, and its
' handlers share the row through the lvItem field. AddWord2List can also be called from outside
' with a preset text and list, and then closes the dialog itself.
Imports syveTec
Imports syveTec.OSMessage
Imports syveTec.OSMessages

Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Signature for a handler that receives the dialog's result.
    ''' </summary>
    Public Delegate Sub FormClosedEventHandler(ByVal Result As System.Windows.Forms.DialogResult)

#End Region

#Region "BadWordList Declarations"

    ''' <summary>
    ''' Rebuilds the list view for one SpamPath by clearing it, adding columns that depend on the
    ''' list kind, and copying in only those entries of m_OptionBadWordList whose SearchPath
    ''' matches. The Add, Delete and Start buttons are enabled on every call.
    ''' </summary>
    Private Sub Load_BadWordList(ByVal SpamList As SpamPath)
        btnBadWord_Add.Enabled = True
        btnBadWord_Del.Enabled = True
        btnBadWord_Start.Enabled = True
        With ucListViewBadWord
            .Clear()
            .LabelEdit = True
            Select Case SpamList
                Case SpamPath.spSubject
                    ' The text column takes the control width minus 120; with a 400-pixel list
                    ' this gives 280, and the priority column then gets 90.
                    .Columns.Add(" zu blockende Begriffe im Betreff", .Width - 120, HorizontalAlignment.Left)
                    .Columns.Add(" Priorität", 90, HorizontalAlignment.Left)
                Case SpamPath.spFrom
                    .Columns.Add(" zu blockende Begriffe im Absender", .Width - 120, HorizontalAlignment.Left)
                    .Columns.Add(" Priorität", 90, HorizontalAlignment.Left)
                ' The white list has only the text column, so its priority subitem is stored but
                ' never shown.
                Case SpamPath.WhiteList
                    .Columns.Add(" Absender welche keinen Spam senden", .Width - 120, HorizontalAlignment.Left)
            End Select
            ' Remembering the list kind here is what lets the click, check, add and reset handlers
            ' know which list they are working on.
            .Tag = SpamList
            ' Painting is suspended until the matching EndUpdate below, so adding many rows
            ' redraws only once.
            .BeginUpdate()
        End With

        Dim bw As clsBadWord
        Dim lvi As ListViewItem
        For Each bw In m_OptionBadWordList

            If bw.SearchPath = SpamList Then
                lvi = New ListViewItem
                With lvi
                    .Text = bw.Text
                    .Checked = bw.Active
                    .SubItems.Add(bw.Priority.ToString)
                    ' Keeping the entry object on the row lets later handlers change it directly,
                    ' without searching the collection again.
                    .Tag = bw
                End With
                ucListViewBadWord.Items.Add(lvi)
            End If
        Next
        ucListViewBadWord.SortColumn(0)

        With ucListViewBadWord
            ' WinForms treats a width of -2 as sizing to the header, and for the last column it
            ' stretches the column to fill the remaining space.
            .Columns(.Columns.Count - 1).Width = -2
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' Commits the chosen priority to the row's backing object and to the visible cell, then hides
    ''' the combo. The Leave handler below does the same work, so leaving the combo also saves the
    ''' value.
    ''' </summary>
    Private Sub cboPrio_PrioritätChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPrio.PrioritätChanged
        ' lvItem is only set by a click in the priority column; before that first click there is
        ' no row to update.
        If lvItem Is Nothing Then Return
        If CType(ucListViewBadWord.Tag, SpamPath) = SpamPath.RegEx Then
            CType(lvItem.Tag, clsRegEx).Priority = cboPrio.Priorität
        Else
            CType(lvItem.Tag, clsBadWord).Priority = cboPrio.Priorität
        End If
        lvItem.SubItems(1).Text = cboPrio.Priorität.ToString
        cboPrio.Visible = False
    End Sub

    Private Sub cboPrio_Subject_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPrio.Leave
        If lvItem Is Nothing Then Return
        If CType(ucListViewBadWord.Tag, SpamPath) = SpamPath.RegEx Then
            CType(lvItem.Tag, clsRegEx).Priority = cboPrio.Priorität
        Else
            CType(lvItem.Tag, clsBadWord).Priority = cboPrio.Priorität
        End If
        lvItem.SubItems(1).Text = cboPrio.Priorität.ToString
        cboPrio.Visible = False
    End Sub

    Private Sub cboPrio_Subject_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPrio.KeyPress
        If lvItem Is Nothing Then Return
        Select Case e.KeyChar
            ' Escape copies the stored priority back into the combo before hiding it, so any later
            ' write-back through the Leave handler stores the original value.
            Case ChrW(Keys.Escape)
                If CType(ucListViewBadWord.Tag, SpamPath) = SpamPath.RegEx Then
                    cboPrio.Priorität = CType(lvItem.Tag, clsRegEx).Priority
                Else
                    cboPrio.Priorität = CType(lvItem.Tag, clsBadWord).Priority
                End If
                cboPrio.Visible = False
            ' Enter only hides the combo; the value it already holds is saved by the change or
            ' Leave handlers.
            Case ChrW(Keys.Enter)
                cboPrio.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Clicks on column 1, the priority column, open cboPrio over that cell; clicks on other
    ''' columns are ignored here.
    ''' </summary>
    Private Sub ucListViewBadWord_ClickOnItem(ByVal lvwItem As System.Windows.Forms.ListViewItem, ByVal Column As Integer, ByVal Rect As System.Drawing.Rectangle, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ucListViewBadWord.ClickOnItem
        Dim f As POPinator.VALBEVEXUserControl.ComboBoxPriority
        If Column = 1 Then
            lvItem = lvwItem
            ' Rect is relative to the list view, so adding the list's Top and Left moves it into
            ' the coordinates of the list's parent, where the combo is placed.
            Rect.Y = Rect.Y + ucListViewBadWord.Top
            Rect.X += ucListViewBadWord.Left
            f = cboPrio
            f.Bounds = Rect
            If CType(ucListViewBadWord.Tag, SpamPath) = SpamPath.RegEx Then
                f.Priorität = CType(lvItem.Tag, clsRegEx).Priority
            Else
                f.Priorität = CType(lvItem.Tag, clsBadWord).Priority
            End If
            f.Visible = True
            f.BringToFront()
            ' Focus is needed so that the Leave handler fires when the user clicks elsewhere,
            ' which commits the value.
            f.Focus()
            f = Nothing
        End If
    End Sub

    Private Sub ucListViewBadWord_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles ucListViewBadWord.AfterLabelEdit
        ' Writes the edited label into the backing entry. The cast assumes a clsBadWord row.
        Dim bw As clsBadWord = CType(ucListViewBadWord.Items(e.Item).Tag, clsBadWord)
        ' Label is Nothing when the edit was cancelled, so the entry keeps its old text.
        If e.Label IsNot Nothing Then
            bw.Text = e.Label
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the new checkbox state into the backing entry's Active flag, casting by the list
    ''' kind in Tag. The flag is written only when it actually differs.
    ''' </summary>
    Private Sub ucListViewBadWord_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ucListViewBadWord.ItemCheck
        Dim CurrentSearchPath As SpamPath = CType(ucListViewBadWord.Tag, SpamPath)
        Select Case CurrentSearchPath
            Case SpamPath.RegEx
                Dim rx As clsRegEx = CType(ucListViewBadWord.Items(e.Index).Tag, clsRegEx)
                If rx.Active <> (e.NewValue = CheckState.Checked) Then
                    rx.Active = (e.NewValue = CheckState.Checked)
                End If
            Case SpamPath.spSubject, SpamPath.spFrom, SpamPath.WhiteList
                Dim bw As clsBadWord = CType(ucListViewBadWord.Items(e.Index).Tag, clsBadWord)
                If bw.Active <> (e.NewValue = CheckState.Checked) Then
                    bw.Active = (e.NewValue = CheckState.Checked)
                End If
        End Select
    End Sub

    Private Sub btnBadWord_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBadWord_Add.Click
        AddWord2List()
    End Sub

    ''' <summary>
    ''' Adds a new entry after prompting for its text. With Remote left at spNone, the entry goes
    ''' into the list currently shown. Any other value first switches to the spam tab and loads that
    ''' list, and after the prompt the dialog closes through OK, or through Cancel on empty input.
    ''' </summary>
    Public Sub AddWord2List(Optional ByVal Text As String = "", Optional ByVal Remote As SpamPath = SpamPath.spNone)
        ' Only the subject, sender and white lists are switched to here; for any other Remote
        ' value the list already shown, and its Tag, stay as they are.
        Select Case Remote
            Case SpamPath.spSubject
                TabMain.SelectedTab = TabPage_Main_Spam
                OptBtn_Spam_Subject.Selected = True
                Load_BadWordList(SpamPath.spSubject)
            Case SpamPath.spFrom
                TabMain.SelectedTab = TabPage_Main_Spam
                OptBtn_Spam_From.Selected = True
                Load_BadWordList(SpamPath.spFrom)
            Case SpamPath.WhiteList
                TabMain.SelectedTab = TabPage_Main_Spam
                OptBtn_Spam_White.Selected = True
                Load_BadWordList(SpamPath.WhiteList)
        End Select
        ' TopMost is dropped while the input box is open so it can appear above this form, then
        ' restored.
        TopMost = False
        Dim strText As String = InputDialog.InputBox("Geben Sie bitte den hinzuzufügenden Text ein und bestätigen mit 'OK'!", "Element hinzufügen", Text)
        TopMost = True
        strText = strText.Trim
        If strText.Equals(String.Empty) Then
            If Not Remote = SpamPath.spNone Then
                btn_Cancel.PerformClick()
            End If
            Exit Sub
        Else
            ' If LVFnd reports a match, the text is taken to be a duplicate and nothing is added.
            If ucListViewBadWord.LVFnd(strText, syveTec.VALBEVEXUserControl.ucListView.LVFI.SubItems2) Then
                MsgBox("Ein Eintrag mit diesem Text ist bereits in der Liste enthalten.", vbOKOnly + vbInformation, Nothing)
                Exit Sub
            End If
        End If

        ' New entries take their list kind from the view's Tag and start with priority Mittel.
        Dim BadWord As New clsBadWord(strText, CType(ucListViewBadWord.Tag, SpamPath), SpamPriority.Mittel)
        m_OptionBadWordList.Add(BadWord)
        m_OptionBadWordList.IsChanged = True
        If Not Remote = SpamPath.spNone Then
            btn_OK.PerformClick()
        Else
            ' Reloading redraws the list with the new row and sorts it; LVFnd is then called with
            ' the new entry's text.
            Call Load_BadWordList(CType(ucListViewBadWord.Tag, SpamPath))
            ucListViewBadWord.LVFnd(BadWord.Text, syveTec.VALBEVEXUserControl.ucListView.LVFI.SubItems2)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, with wording that depends on how many rows are selected, then removes
    ''' each selected entry from both m_OptionBadWordList and the view. Nothing happens when no row
    ''' is selected.
    ''' </summary>
    Private Sub btnBadWord_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBadWord_Del.Click
        Dim MyResult As MsgBoxResult
        Dim MyString As String = "Möchten Sie wirklich "
        'frag kurz ob man soll
        Select Case ucListViewBadWord.SelectedItems.Count
            Case 0
                Exit Sub
            Case 1
                MyString &= "das ausgewählte Element"
            Case Is > 1
                MyString &= "die " & ucListViewBadWord.SelectedItems.Count.ToString & " ausgewählten Elemente"
        End Select
        MyString &= " löschen?"
        ' DefaultButton2 makes No the default, so pressing Enter does not delete.
        MyResult = MsgBox(MyString, CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, MsgBoxStyle), "Listenelemente löschen")
        If MyResult = MsgBoxResult.No Then Exit Sub
        Dim lvItem As ListViewItem
        Dim cBw As clsBadWord
        For Each lvItem In ucListViewBadWord.SelectedItems
            cBw = CType(lvItem.Tag, clsBadWord)
            m_OptionBadWordList.Remove(cBw)
            lvItem.Remove()
        Next
    End Sub

    ''' <summary>
    ''' Resets the list shown to its defaults. It starts from DefaultBadWordList for the current
    ''' SpamPath, adds every entry belonging to other lists, and replaces m_OptionBadWordList with
    ''' the result.
    ''' </summary>
    Private Sub btnBadWord_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBadWord_Start.Click
        Dim Remote As SpamPath = CType(ucListViewBadWord.Tag, SpamPath)
        Dim cplNewBadWord As colBadWordList = m_OptionBadWordList.DefaultBadWordList(Remote)
        Dim objBadWord As clsBadWord
        For Each objBadWord In m_OptionBadWordList
            If Not objBadWord.SearchPath = Remote Then
                cplNewBadWord.Add(objBadWord)
            End If
        Next
        m_OptionBadWordList = cplNewBadWord
        Call Load_BadWordList(Remote)
    End Sub

#End Region

#Region "Ablageprioritäten Window"

    ''' <summary>
    ''' Reads and writes the spam value through NumericUpDownSpamUser and keeps the level options in
    ''' step with it. Setting 1.5, 1 or 0.5 selects High, Middle or Low. Any other value, for
    ''' example 0.75, selects the user option and enables the numeric field.
    ''' </summary>
    Private Property propSpamWatchPriority() As Single
        Get
            Return NumericUpDownSpamUser.Value
        End Get
        Set(ByVal value As Single)
            NumericUpDownSpamUser.Value = CType(value, Decimal)
            Select Case value
                Case 1.5 : RadioButton_SPAM_Prio_High.Selected = True
                Case 1 : RadioButton_SPAM_Prio_Middle.Selected = True
                Case 0.5 : RadioButton_SPAM_Prio_Low.Selected = True
                Case Else : RadioButton_SPAM_Prio_User.Selected = True
            End Select
            ' Only the user option leaves the numeric field editable; the fixed levels lock it to
            ' their preset value.
            NumericUpDownSpamUser.Enabled = RadioButton_SPAM_Prio_User.Selected
        End Set
    End Property

    ''' <summary>
    ''' Shared handler for all four level options. It enables the numeric field only for the user
    ''' option and loads the preset for the others: High 1.5, Middle 1, Low 0.5. The user option
    ''' keeps whatever value the field already holds.
    ''' </summary>
    Private Sub RadioButton_SPAM_Prio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_SPAM_Prio_User.Click, RadioButton_SPAM_Prio_Low.Click, RadioButton_SPAM_Prio_Middle.Click, RadioButton_SPAM_Prio_High.Click
        NumericUpDownSpamUser.Enabled = RadioButton_SPAM_Prio_User.Selected
        Select Case True
            Case RadioButton_SPAM_Prio_High.Selected : NumericUpDownSpamUser.Value = 1.5D
            Case RadioButton_SPAM_Prio_Middle.Selected : NumericUpDownSpamUser.Value = 1D
            Case RadioButton_SPAM_Prio_Low.Selected : NumericUpDownSpamUser.Value = 0.5D
            Case RadioButton_SPAM_Prio_User.Selected
        End Select
    End Sub

    ''' <summary>
    ''' ErrorProvider1 warns when the value is zero or below and clears otherwise. ErrorProvider2
    ''' tells a user-option value that equals a preset which level it matches; for example, 1 is
    ''' reported as Mittel.
    ''' </summary>
    Private Sub NumericUpDownSpamUser_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownSpamUser.ValueChanged
        If NumericUpDownSpamUser.Value <= 0 Then
            ErrorProvider1.SetError(NumericUpDownSpamUser, "Dieser Wert markiert immer ALLE Mails zum Löschen")
        Else
            ErrorProvider1.SetError(NumericUpDownSpamUser, String.Empty)
        End If
        ' The level hint is only updated while the user option is selected, so a hint set earlier
        ' can remain after switching to a fixed level.
        If RadioButton_SPAM_Prio_User.Selected Then
            Select Case NumericUpDownSpamUser.Value
                Case 0.5D : ErrorProvider2.SetError(NumericUpDownSpamUser, "Dieser Wert entspricht der Stufe ""Niedrig""")
                Case 1D : ErrorProvider2.SetError(NumericUpDownSpamUser, "Dieser Wert entspricht der Stufe ""Mittel""")
                Case 1.5D : ErrorProvider2.SetError(NumericUpDownSpamUser, "Dieser Wert entspricht der Stufe ""Hoch""")
                Case Else : ErrorProvider2.SetError(NumericUpDownSpamUser, String.Empty)
            End Select
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Each click on the tab strip shows the help messages for the selected tab in OsNotifier1.
    ''' </summary>
    Private Sub TabMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabMain.Click
        OsNotifier1.DisplayMessages(GetMsgs(TabMain.SelectedIndex))
    End Sub

    ''' <summary>
    ''' Builds the help message list for a tab index. Tabs 0, 1 and 2 have content, and any other
    ''' index yields an empty collection. The key strings, such as "nr1", repeat across tabs, since
    ''' only one tab's list is built at a time.
    ''' </summary>
    Private Function GetMsgs(ByVal index As Integer) As OSMessages
        Dim msgs As New OSMessages
        Select Case index
            Case 0
                msgs.Add("Allgemeine Einstellungen - Allgemeines", MessageImportanceConstants.Headline, Nothing, "nr1")
                msgs.Add("Zum öffnen oder schließen der Expander klicken Sie einfach auf die Titelleiste des jeweiligen Expander.", MessageImportanceConstants.General, Nothing, "nr2")
                msgs.Add(HelpMessage(btnAutoStart))
                msgs.Add(HelpMessage(chk_WriteUnreadMail))
                msgs.Add(HelpMessage(btnTimerStart))
                msgs.Add("Allgemeine Einstellungen - Benachrichtigungsfenster", MessageImportanceConstants.Headline, Nothing, "nr3")
                msgs.Add(HelpMessage(CheckBox_DisplayPopUp))
                msgs.Add("Stellen Sie die Anzeigedauer, die Einblendezeit und die Zeit des Ausblendens individuell ein.", MessageImportanceConstants.General, Nothing, "nr4")
                msgs.Add(HelpMessage(CheckBox_KeepVisibleOnMouseOver))
                msgs.Add(HelpMessage(CheckBox_ReShowOnMouseOver))
                msgs.Add(HelpMessage(CheckBox_MitSound))
                msgs.Add(HelpMessage(btnNotifyTest))
                msgs.Add("Allgemeine Einstellungen - Spamwert Einstellungen", MessageImportanceConstants.Headline, Nothing, "nr5")
                msgs.Add(XPander1.TooltipText, MessageImportanceConstants.General, Nothing, "nr6")
            Case 1
                msgs.Add("Postfächer Eingabe und Verwaltung - die Angaben zum Konto haben Sie von Ihrem Provider oder dem eMail Anbieter erhalten. Sehen Sie notfalls in Ihren Unterlagen oder in den FAQ des Anbieters nach.", MessageImportanceConstants.General, Nothing, "nr01")
                ' For the account fields the help text is the control's tooltip, paired with the
                ' label shown beside that field.
                msgs.Add(HelpMessage(ToolTip1.GetToolTip(txtServerName), Label5))
                msgs.Add(HelpMessage(ToolTip1.GetToolTip(txtMailAddres), Label20))
                msgs.Add(HelpMessage(ToolTip1.GetToolTip(txtServerHost), lblHost))
                msgs.Add(HelpMessage(ToolTip1.GetToolTip(serverPort1), Label6))
                msgs.Add(HelpMessage(ToolTip1.GetToolTip(ServerDelay1), Label7))
                msgs.Add(HelpMessage(ToolTip1.GetToolTip(ServerConnect1), Label12))
                msgs.Add(HelpMessage(ToolTip1.GetToolTip(txtServerUserID), Label3))
                msgs.Add(HelpMessage(ToolTip1.GetToolTip(txtServerPassword), Label4))
                msgs.Add(HelpMessage(HoverGradientButton_SERVER_Enabled))
                msgs.Add(HelpMessage(HoverGradientButton_TEST))
            Case 2
                msgs.Add("Spam Erkennungs Listen", MessageImportanceConstants.Headline, Nothing, "nr1")
                msgs.Add(HelpMessage(OptBtn_Spam_Subject))
                msgs.Add(HelpMessage(OptBtn_Spam_From))
                msgs.Add(HelpMessage(OptBtn_Spam_White))
                msgs.Add(HelpMessage(OptBtn_Spam_Header))
        End Select
        Return msgs
    End Function

    ''' <summary>
    ''' Steps OsNotifier1 on to its next message.
    ''' </summary>
    Private Sub HoverGradientButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverGradientButton1.Click
        OsNotifier1.NextMessage()
    End Sub

    ''' <summary>
    ''' Expanding XPander1 collapses both of the other expanders.
    ''' </summary>
    Private Sub XPander1_XPanderExpanded(ByVal x As MainLibrary.XPander) Handles XPander1.XPanderExpanded
        XPanderNotify.Collapse()
        XPanderStandard.Collapse()
    End Sub

    ''' <summary>
    ''' Expanding either XPanderNotify or XPanderStandard collapses only XPander1, so those two can
    ''' be open together.
    ''' </summary>
    Private Sub XPanderNotify_XPanderExpanded(ByVal x As MainLibrary.XPander) Handles XPanderNotify.XPanderExpanded, XPanderStandard.XPanderExpanded
        XPander1.Collapse()
    End Sub
End Class
