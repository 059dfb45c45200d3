' Builds and refreshes the mail window: the account panel with one link and status label per POP3
' server, the menus, and the list of mails from all servers. Data_show rebuilds the list from each
' server's messages using the selected filter button, then calls Data_update, which colours,
' checks, prunes and counts the rows. Rows carry their clsEMail in Tag, so the click, key and
' check handlers read the mail back from the row. showThreadMsg and UpdateKontoDetails match panel
' labels and the detail panel's TooltipText against account IDs to show progress.
' XPanderDetails.Tag records which kind of detail is showing and decides which refresh applies.
Imports POPinator.myEnums
Imports MainLibrary
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Partial Public Class frmMails
    Inherits System.Windows.Forms.Form

    Private Sub initForm()

        ' Images are set before the account panel is built, because XPanderKontenSetup adds its
        ' own menu items with images.
        setImages()
        XPanderKontenSetup()

        XPanderBody.Height = AppSetting.HeaderBoxHeight
        If XPanderBody.IsExpanded Then
            XPanderBody.Collapse()
        End If
        XPanderList1.Width = AppSetting.FieldWidth
        FormView()

        ' The window starts with no mail and no task detail selected; the list is filled later by
        ' Data_show.
        showMailDetail(Nothing)
        showAufgaben(DetailStatus.None)

        mnuView_Status.Checked = AppSetting.StatusBar
        StatusBar1.Visible = AppSetting.StatusBar
        mnuView_Tipps.Checked = AppSetting.TippsBar
        OsNotifier1.Visible = AppSetting.TippsBar

        StatusBarPanel1.Text = "Fenster initialisiert und gestartet"
        StatusBarPanel2.Text = TimerCheck.ToString

        ' The tip notifier starts with the first message set from GetMsgs.
        Me.OsNotifier1.DisplayMessages(Me.GetMsgs(0))

    End Sub

    Public Sub XPanderKontenSetup()
        ' Expands the panel and clears its controls and the single-account menu, so each call
        ' rebuilds them instead of adding to an older set.
        XPanderKonten.Expand()
        XPanderKonten.SuspendLayout()
        XPanderKonten.Controls.Clear()
        mnuDatei_ReadOne.MenuItems.Clear()

        Dim LinkLabel As LinkLabel
        Dim Label As Label

        Dim myMenuItem As syveTec.ucMenuItem

        ' Rows start below the caption. Each server row moves down by the link label's height plus
        ' 1. With a caption of 25 and labels 16 high, rows sit at 30, 47, 64 and so on.
        Dim topkonto As Integer = XPanderKonten.CaptionHeight + 5
        Dim myServer As clsPOP3Server
        For Each myServer In Servers

            'KontoLinklabel anlegen
            LinkLabel = CreateKontoLinklabel("ID" & myServer.ServerSettings.KontoID, myServer.ServerSettings.ServerName, topkonto)
            ' The link is named "ID" plus the account ID. showKontoDetail later strips these two
            ' characters again.
            XPanderKonten.Controls.Add(LinkLabel)

            'KontoLabel anlegen
            Label = CreateKontoLabel(myServer.ServerSettings.KontoID, IIf(myServer.ServerSettings.Enabled, "bereit", "inaktiv").ToString, topkonto)
            XPanderKonten.Controls.Add(Label)

            'höhe der Konten anpassen
            topkonto += LinkLabel.Height + 1

            'menu Liste für einzelkonto-update erneuern
            myMenuItem = New syveTec.ucMenuItem(Replace(myServer.ServerSettings.ServerName, "&", "&&"), Me.EinzelKontenHandler)
            myMenuItem.Enabled = myServer.ServerSettings.Enabled
            myMenuItem.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("reload16.png")
            mnuDatei_ReadOne.MenuItems.Add(myMenuItem)
        Next


        Optionen.setMenuItems(mnuDatei_ReadOne)
        ' The panel height fits the server rows. It is replaced below when a total row is added.
        XPanderKonten.Height = topkonto + 5

        'Gesamtzeile bei mehreren Konten
        If Servers.Count > 1 Then
            With XPanderKonten
                'KontoLinklabel anlegen
                LinkLabel = CreateKontoLinklabel("IDall", "Gesamt:", topkonto + 3)
                LinkLabel.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                .Controls.Add(LinkLabel)

                'KontoLabel anlegen
                Label = CreateKontoLabel("all", "...", topkonto + 3)
                Label.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                .Controls.Add(Label)

                'höhe der Konten anpassen
                .Height = topkonto + LinkLabel.Height + 5

            End With
        End If

        XPanderKonten.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Clears all three view menu checks first, so only the case that matches ends up checked.
    ''' </summary>
    Private Sub FormView()
        mnuView_BereichAus.Checked = False
        mnuView_BereichLinks.Checked = False
        mnuView_BereichRechts.Checked = False

        Select Case AppSetting.showFrmField
            Case showField.showLeft
                XPanderList1.Visible = True
                Splitter1.Visible = True
                XPanderList1.Dock = DockStyle.Left
                Splitter1.Dock = DockStyle.Left
                mnuView_BereichLinks.Checked = True
            Case showField.showRight
                XPanderList1.Visible = True
                Splitter1.Visible = True
                XPanderList1.Dock = DockStyle.Right
                Splitter1.Dock = DockStyle.Right
                mnuView_BereichRechts.Checked = True
            Case showField.showNone
                ' With no field shown, the list and splitter are only hidden; their Dock is left
                ' as it was for when they are shown again.
                XPanderList1.Visible = False
                Splitter1.Visible = False
                mnuView_BereichAus.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Assigns embedded bitmaps to menu items and filter buttons. The same filter image is used for
    ''' a menu item and its matching button.
    ''' </summary>
    Private Sub setImages()
        mnuDatei_ReadAll.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("reload16.png")
        mnuDatei_Del.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("cleanup16.png")
        mnuDatei_Client.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("at16.png")
        mnuDatei_Exit.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("off16.png")

        mnuEdit_Del.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("cleanup16.png")
        mnuEdit_Subject.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("alert16.png")
        mnuEdit_From.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("alert16.png")
        mnuEdit_White.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("love16.png")
        mnuEdit_View.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("search-bar.png")
        mnuEdit_Role.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("frage16.png")

        mnuView_All.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("folder_html.png")
        mnuView_Del.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("folder_locked.png")
        mnuView_OK.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("folder_favorites.png")
        mnuView_Spam.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("folder_important.png")

        grdButton_Show_All.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("folder_html.png")
        grdButton_Show_Del.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("folder_locked.png")
        grdButton_Show_OK.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("folder_favorites.png")
        grdButton_Show_Spam.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("folder_important.png")

        mnuExtras_SpamTest.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("alert16.png")
        mnuExtras_ListClear.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("bullet_ball_glass_red.png")
        mnuExtras_Option.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("prop16.png")



        mnuHelp_Info.Image = syveTec.clsRes.GetDLLEmbeddedBitmap("info16.png")


    End Sub

#Region " Process-Working-Set "
    Public Function SaveMemory() As Integer
        Dim MyMemorySize As Int32
        'wir geben den Speicher an Windows zurück
        MyMemorySize = SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess.Handle, -1, -1)

        SaveMemory = MyMemorySize

    End Function
#End Region

    Public Sub Data_update()
        ' lvwInUse stays True until the list update has ended.
        lvwInUse = True
        lvw1.BeginUpdate()

        Dim lvwItem As ListViewItem
        Dim myMail As clsEMail
        ' Each row is reset to the list colours first, so spam or delete colours from an earlier
        ' pass do not remain.
        For Each lvwItem In lvw1.Items
            myMail = CType(lvwItem.Tag, clsEMail)
            lvwItem.ForeColor = lvw1.ForeColor
            lvwItem.BackColor = lvw1.BackColor

            If myMail.Spamverdacht Then
                ' Image 0 marks suspected spam. Rows that are not spam lose the image and are
                ' dropped while the spam filter is selected.
                lvwItem.ImageIndex = 0
                lvwItem.ForeColor = Color.CornflowerBlue
            Else
                lvwItem.ImageIndex = -1
                If grdButton_Show_Spam.Selected Then
                    lvwItem.Remove()
                End If
            End If

            ' Checked is written only when it differs, and lvw1_ItemCheck compares values as well,
            ' so this sync does not change the mail again.
            If lvwItem.Checked <> myMail.MarkToDelete Then
                lvwItem.Checked = myMail.MarkToDelete
            End If

            ' Rows marked for deletion turn light coral. They are dropped under the OK filter, and
            ' rows not marked are dropped under the delete filter.
            If myMail.MarkToDelete Then
                lvwItem.ForeColor = Color.LightCoral
                If grdButton_Show_OK.Selected Then
                    lvwItem.Remove()
                End If
            ElseIf grdButton_Show_Del.Selected Then
                lvwItem.Remove()
            End If

            ' A row removed above has no index any more and gets no image.
            If myMail.IsAttachment() AndAlso lvwItem.Index > -1 Then
                lvw1.SetImagesOnItem(lvwItem.Index, clmAtt.Index, 1, True)
            End If
        Next

        lvw1.EndUpdate()
        lvwInUse = False

        ' In mail detail mode, the detail panel follows the focused row and is cleared when no row
        ' has focus.
        If CInt(XPanderDetails.Tag) = myEnums.DetailStatus.eMail Then
            If Not lvw1.FocusedItem Is Nothing Then
                lvw1.EnsureVisible(lvw1.FocusedItem.Index)
                showMailDetail(CType(lvw1.FocusedItem.Tag, clsEMail))
            Else
                showMailDetail(Nothing)
            End If
        End If

        If lvw1.Items.Count = 0 Then
            showMailDetail(Nothing)
            lvw1.NoItemsMessage = "Es befinden sich keine Einträge in der Liste."
        End If

        ' Each button's Tag holds its base caption, and the count is added in brackets. The OK
        ' count is the total minus the marked mails: 10 mails with 3 marked shows "(7)".
        grdButton_Show_Del.Text = grdButton_Show_Del.Tag.ToString & "(" & Servers.Mark2Del.ToString & ")"
        grdButton_Show_Spam.Text = grdButton_Show_Spam.Tag.ToString & "(" & Servers.Mark2Spam.ToString & ")"
        grdButton_Show_OK.Text = grdButton_Show_OK.Tag.ToString & "(" & (Servers.GetMailsCount() - Servers.Mark2Del).ToString & ")"
        ' The delete-all button is usable only while at least one mail is marked.
        btn_DelAll.Enabled = Servers.Mark2Del > 0

        myFrmMail.StatusBarPanel1.Text = "Fertig..."
    End Sub

    Public Sub Data_show()
        myFrmMail.StatusBarPanel1.Text = "Liste wird erstellt..."
        lvwInUse = True
        lvw1.BeginUpdate()
        ' The list is cleared and fully rebuilt from every server's messages. Servers with no
        ' message list, or an empty one, are skipped.
        lvw1.Items.Clear()

        Dim myServer As clsPOP3Server
        Dim showIt As Boolean
        Dim myMail As clsEMail
        For Each myServer In Servers
            If Not myServer.Messages Is Nothing AndAlso myServer.Messages.Count > 0 Then
                For Each myMail In myServer.Messages
                    ' Select Case True takes the first filter button that is selected. The OK case
                    ' also requires that the mail is not marked for deletion.
                    Select Case True
                        Case grdButton_Show_All.Selected
                            showIt = True
                        Case grdButton_Show_Del.Selected
                            showIt = myMail.MarkToDelete
                        Case grdButton_Show_Spam.Selected
                            showIt = myMail.Spamverdacht
                        Case grdButton_Show_OK.Selected AndAlso Not myMail.MarkToDelete
                            showIt = True
                    End Select

                    If showIt Then
                        lvw1.Items.Add(Fill_ListViewItem(myServer.ServerSettings.ServerName, myMail))
                    End If
                Next
            End If
        Next

        If lvw1.Items.Count > 0 Then
            ' Data_update runs inside this update block, so spam images, check states and counts
            ' are applied before the list is drawn.
            Data_update()
            lvw1.Columns(clmFrom.Index).Width = 150
            ' A width of -1 makes the ListView size the subject column to its longest entry.
            lvw1.Columns(clmSubject.Index).Width = -1
            lvw1.SortColumn(clmKonto.Index)
        Else
            showMailDetail(Nothing)
            lvw1.NoItemsMessage = "Es befinden sich keine Einträge in der Liste."
        End If

        lvw1.EndUpdate()
        lvwInUse = False

        ' The "all" button count comes from the servers' total, not from the filtered rows in the
        ' list.
        grdButton_Show_All.Text = grdButton_Show_All.Tag.ToString & "(" & Servers.GetMailsCount().ToString & ")"

        myFrmMail.StatusBarPanel1.Text = "Fertig..."
        ' Resets the progress bar once the list is built.
        myFrmMail.progress1.progress = 0
    End Sub

    ''' <summary>
    ''' Builds one row. The cells are positional: two empty cells, then sender, subject, recipient,
    ''' formatted size and server name.
    ''' </summary>
    Private Function Fill_ListViewItem(ByVal SrvName As String, ByVal msg As clsEMail) As ListViewItem
        Dim lvwItem As New ListViewItem
        lvwItem.Text = String.Empty
        lvwItem.SubItems.Add(String.Empty)
        lvwItem.SubItems.Add(msg.From)
        lvwItem.SubItems.Add(msg.Subject)
        lvwItem.SubItems.Add(msg.MailTo)
        lvwItem.SubItems.Add(Tools.FormatByte2String(msg.Size, valbevexFormatBytesConst.BYTES_AUTO, True))
        lvwItem.SubItems.Add(SrvName)
        lvwItem.Checked = msg.MarkToDelete

        ' New mails are shown in bold, built from the list's own font family and size.
        If msg.isNeu Then
            lvwItem.Font = New Font(lvw1.Font.FontFamily, lvw1.Font.Size, FontStyle.Bold)
        Else
            lvwItem.Font = New Font(lvw1.Font.FontFamily, lvw1.Font.Size, FontStyle.Regular)
        End If

        ' The row keeps the mail object, so handlers and Data_update read its state with CType on
        ' Tag.
        lvwItem.Tag = msg
        Return lvwItem
    End Function

    ''' <summary>
    ''' Updates the account panel from the shared thread messages, then the detail panel for
    ''' ThreadName, the status text and the progress bar.
    ''' </summary>
    Public Sub showThreadMsg(ByVal ThreadName As String)
        XPanderKonten.SuspendLayout()

        Dim myLabel As Label
        Dim myMsg As clsThreadMsg
        ' Every control in the account panel is handled as a Label; the LinkLabels qualify because
        ' LinkLabel derives from Label.
        For Each myLabel In XPanderKonten.Controls
            myLabel.SuspendLayout()
            If myLabel.Name = "all" Then
                myLabel.Text = Servers.GetMailsCount().ToString
                ' Labels are aligned to the right edge with a 2 pixel margin. In a panel 200 wide,
                ' a label 50 wide is placed at x = 148.
                myLabel.Location = New Point(XPanderKonten.Width - myLabel.Width - 2, myLabel.Top)
            Else
                ' Other labels are looked up by their Name in myThreadMsg. When no message is
                ' found for a label, its text stays as it is.
                myMsg = myThreadMsg(myLabel.Name)
                If Not myMsg Is Nothing Then
                    myLabel.Text = myMsg.Message
                    myLabel.Location = New Point(XPanderKonten.Width - myLabel.Width - 2, myLabel.Top)
                    myLabel.BringToFront()
                End If
            End If
            myLabel.ResumeLayout()
        Next

        XPanderKonten.ResumeLayout()

        UpdateKontoDetails(ThreadName)

        StatusBarPanel1.Text = myThreadMsg.StatusMessage
        ' A percentage of 0 is passed as -1 to the progress control; any other value is passed as
        ' it is.
        progress1.progress = Convert.ToSingle(IIf(myThreadMsg.GetPercent = 0, -1, myThreadMsg.GetPercent))
    End Sub

    Private Sub lvw1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvw1.ItemCheck
        Dim myMail As clsEMail = CType(lvw1.Items(e.Index).Tag, clsEMail)
        ' Data_update sets Checked to match MarkToDelete already. This comparison makes that echo
        ' a no-op, so the handler does not recurse. Data_update may take the row out of the list,
        ' so it runs once the check box has finished with it.
        If myMail.MarkToDelete <> (e.NewValue = CheckState.Checked) Then
            myMail.MarkToDelete = (e.NewValue = CheckState.Checked)
            BeginInvoke(New MethodInvoker(AddressOf Data_update))
        End If
    End Sub

    Private Sub lvw1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvw1.KeyUp
        ' Only plain Up or Down keys update the detail view, using the first selected row.
        If e.Modifiers = Keys.None And (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) And lvw1.SelectedItems.Count > 0 Then
            showMailDetail(CType(lvw1.SelectedItems(0).Tag, clsEMail))
        End If
    End Sub

    Private Sub lvw1_ClickOnItem(ByVal lvwItem As System.Windows.Forms.ListViewItem, ByVal Column As Integer, ByVal Rect As System.Drawing.Rectangle, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvw1.ClickOnItem
        lvItem = lvwItem
        lvItem.Selected = True
        showMailDetail(CType(lvItem.Tag, clsEMail))
        ' The role entry is enabled only for mails suspected as spam.
        mnuEdit_Role.Enabled = CType(lvItem.Tag, clsEMail).Spamverdacht

        If e.Button = MouseButtons.Right Then
            Dim myContextMenu As New ContextMenu
            ' The context menu reuses the Edit menu's items. A menu item has only one parent menu,
            ' so adding them to the context menu takes them from the Edit menu. After Show returns
            ' they are added back.
            Dim myItems(mnuMain_Edit.MenuItems.Count - 1) As syveTec.ucMenuItem
            mnuMain_Edit.MenuItems.CopyTo(myItems, 0)
            myContextMenu.MenuItems.AddRange(myItems)
            myContextMenu.Show(lvw1, New Point(e.X, e.Y))
            mnuMain_Edit.MenuItems.AddRange(myItems)
        End If
    End Sub

    Private Sub lvw1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvw1.MouseDown
        ' A click on empty space clears the selection and both detail views.
        If IsNothing(lvw1.GetItemAt(e.X, e.Y)) Then
            lvw1.DeselectAll()
            showAufgaben(DetailStatus.None)
            showMailDetail(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the account detail values in place without rebuilding the panel. It works only
    ''' while the panel is in account mode.
    ''' </summary>
    Private Sub UpdateKontoDetails(ByVal KontoID As String)
        If CInt(XPanderDetails.Tag) <> myEnums.DetailStatus.Konto Then
            Exit Sub
        End If

        Dim isEnabled As Boolean
        Dim kontoDetail As clsFormatKontoDetail
        Dim myMsg As clsThreadMsg
        Dim ctrl As Object
        Dim myLabel As Label

        ' TooltipText holds the account ID shown in the panel (set in showKontoDetail). The
        ' refresh applies when that account is the one updated or when the panel shows "all".
        If XPanderDetails.TooltipText.Equals(KontoID) Or XPanderDetails.TooltipText.Equals("all") Then
            If KontoID.Equals("all") Then
                kontoDetail = New clsFormatKontoDetail(KontoID)
                ' For the combined view, the buttons are enabled while at least one thread is
                ' running. For a single account, they are enabled while its thread is not running.
                isEnabled = myThreadMsg.RunningThreads > 0
            Else
                myMsg = myThreadMsg(KontoID)
                If myMsg Is Nothing Then
                    ' An account with no thread message leaves the panel unchanged.
                    Exit Sub
                End If
                isEnabled = Not myMsg.isRunning
                kontoDetail = New clsFormatKontoDetail(myMsg)
            End If

            If XPanderDetails.TooltipText.Equals("all") Then
                kontoDetail.showAll = True
            End If

            ' Value labels are found by the names given in showKontoDetail ("Date1", "Anz1",
            ' "Anz2") and by "Status".
            For Each ctrl In XPanderDetails.Controls
                If ctrl.GetType Is GetType(Label) Then
                    myLabel = CType(ctrl, Label)
                    If myLabel.Name = "Date1" Then
                        myLabel.Text = kontoDetail.LastDate
                    End If
                    If myLabel.Name = "Status" Then
                        myLabel.Text = kontoDetail.LetzteMeldung
                    End If
                    If myLabel.Name = "Anz1" Then
                        myLabel.Text = kontoDetail.AnzahlMail
                    End If
                    If myLabel.Name = "Anz2" Then
                        myLabel.Text = kontoDetail.AnzahlDelMail
                    End If
                End If
                If ctrl.GetType Is GetType(syveTec.VALBEVEXUserControl.HoverGradientButton) Then
                    CType(ctrl, syveTec.VALBEVEXUserControl.HoverGradientButton).Enabled = isEnabled
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the detail panel for one account. ServerID is the link name, "ID" plus the account
    ''' ID or "IDall".
    ''' </summary>
    Private Sub showKontoDetail(ByVal ServerID As String)
        Dim kontoDetail As clsFormatKontoDetail
        Dim topPos As Integer = XPanderDetails.DockPadding.Top

        showAufgaben(DetailStatus.None)

        kontoDetail = New clsFormatKontoDetail(ServerID)
        XPanderDetails.CaptionText = kontoDetail.CaptionText

        With XPanderDetails
            If Not .IsExpanded Then
                .Expand()
            End If
            .SuspendLayout()
            ' Tag marks account mode; UpdateKontoDetails and Data_update check it before they
            ' touch the panel.
            .Tag = DetailStatus.Konto
            .Controls.Clear()

            .Controls.Add(CreateDetailLabel("letzte Abfrage:", "bullet_ball_glass_blue.png", topPos, True))
            .Controls.Add(CreateDetailWertLabel(kontoDetail.LastDate, topPos, "Date1"))
            .Controls.Add(CreateDetailLabel("aktuelle Anzahl eMail:", "bullet_ball_glass_blue.png", topPos, True))
            .Controls.Add(CreateDetailWertLabel(kontoDetail.AnzahlMail, topPos, "Anz1"))
            .Controls.Add(CreateDetailLabel("bisher gelöschte:", "bullet_ball_glass_blue.png", topPos, True))
            .Controls.Add(CreateDetailWertLabel(kontoDetail.AnzahlDelMail, topPos, "Anz2"))

            ' A last message starting with "ERROR" gets a red bullet; any other message gets a
            ' green one.
            If kontoDetail.LetzteMeldung.StartsWith("ERROR") Then
                .Controls.Add(CreateDetailLabel("letze Meldung:", "bullet_ball_glass_red.png", topPos, True))
            Else
                .Controls.Add(CreateDetailLabel("letze Meldung:", "bullet_ball_glass_green.png", topPos, True))
            End If
            .Controls.Add(CreateDetailWertLabel2(kontoDetail.LetzteMeldung, topPos))

            topPos += 4
            .Controls.Add(CreateButtonKonto(kontoDetail.ButtonCaption, topPos))

            ' The panel height is the final topPos plus the bottom padding.
            .Height = topPos + .DockPadding.Bottom
            .CanToggle = True
            .ResumeLayout()
            .ShowTooltips = True
            ' Drops the two-character "ID" prefix, so "IDall" becomes "all", the key
            ' UpdateKontoDetails compares against.
            .TooltipText = ServerID.Substring(2)
        End With
    End Sub

End Class
