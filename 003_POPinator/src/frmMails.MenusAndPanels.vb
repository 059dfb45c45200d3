' Builds and drives the mail window's side panels and menus. showMailDetail fills the details
' panel for the selected e-mail and calls showAufgaben to put matching task links into the tasks
' panel. The Create* helpers build each label and move down a vertical position passed to them by
' reference. Menu items, toolbar buttons and task links share the same handlers, and task links
' reach the edit handlers through AufgabenLinkClick by link name. Account queries and deletions
' first reset the list, the filter and the detail panel, then wait on Main.TimerCheck and hand off
' to Main.Servers.
Option Strict On
Option Explicit On 

Imports System.Drawing.Bitmap

Imports syveTec
Imports syveTec.clsRes

Imports MainLibrary
Imports syveTec.VALBEVEXUserControl


Partial Public Class frmMails
    Inherits System.Windows.Forms.Form

#Region " Details Panel "

    ''' <summary>
    ''' Rebuilds the details panel for one e-mail, or folds the mail panels away and reopens the
    ''' accounts panel when msgItem is Nothing. Nothing is redrawn while lvwInUse is set. The Tag of
    ''' XPanderDetails records which kind of detail the panel shows.
    ''' </summary>
    Private Sub showMailDetail(ByVal msgItem As clsEMail)
        ' Running top position of the next label. The Create* helpers receive it ByRef and push it
        ' down, and once all labels are placed it also gives the panel height.
        Dim posi As Integer = XPanderDetails.DockPadding.Top

        If lvwInUse Then Exit Sub

        If msgItem Is Nothing Then
            XPanderDetails.Tag = myEnums.DetailStatus.None
            If XPanderBody.IsExpanded Then XPanderBody.Collapse()
            BodyText1.ResetText()
            If XPanderDetails.IsExpanded Then
                XPanderDetails.SuspendLayout()
                XPanderDetails.CaptionText = "keine Details"
                XPanderDetails.Collapse()
                XPanderDetails.CanToggle = False
                XPanderDetails.ResumeLayout()
            End If
            showAufgaben(myEnums.DetailStatus.None)
            If Not XPanderKonten.IsExpanded Then XPanderKonten.Expand()
        Else
            ' Enables the spam explanation only for suspected spam and mirrors the mail's delete
            ' mark in the menu check. The Edit menu's popup handler later resets this enable state
            ' to whether any item has focus.
            Me.mnuEdit_Role.Enabled = msgItem.Spamverdacht
            Me.mnuEdit_Del.Checked = msgItem.MarkToDelete
            BodyText1.TextTyp = myEnums.iTextTyp.Header
            BodyText1.Text = msgItem.Body
            showAufgaben(myEnums.DetailStatus.eMail)
            If XPanderKonten.IsExpanded Then XPanderKonten.Collapse()

            With XPanderDetails
                If Not .IsExpanded Then .Expand()
                .SuspendLayout()
                .Tag = myEnums.DetailStatus.eMail
                ' Removes the previous mail's labels before the new ones are added, so the running
                ' position can start again from DockPadding.Top.
                .Controls.Clear()
                .CaptionText = "E-Mail Details"
                ' Caption labels with AddPosiX True move posi down, so the value sits on the next
                ' row. Example: with posi 4 and 13-pixel labels, the caption lands at 4 and posi
                ' becomes 18. The value lands at 18 and posi becomes 32.
                .Controls.Add(CreateDetailLabel("abgesandt (UTC):", "bullet_ball_glass_blue.png", posi, True))
                .Controls.Add(CreateDetailWertLabel(msgItem.SendDate.ToString, posi, ""))
                .Controls.Add(CreateDetailLabel("angekommen (UTC):", "bullet_ball_glass_blue.png", posi, True))
                .Controls.Add(CreateDetailWertLabel(msgItem.DeliveryDate.ToString, posi, ""))
                ' From here the captions pass AddPosiX False, so posi is unchanged and each value
                ' label shares its caption's row. Only the value label then moves posi down.
                .Controls.Add(CreateDetailLabel("Größe:", "bullet_ball_glass_blue.png", posi, False))
                .Controls.Add(CreateDetailWertLabel(Tools.FormatByte2String(msgItem.Size, myEnums.valbevexFormatBytesConst.BYTES_AUTO, True), posi, ""))
                .Controls.Add(CreateDetailLabel("Typ:", "bullet_ball_glass_blue.png", posi, False))
                .Controls.Add(CreateDetailWertLabel(msgItem.BodyContentType, posi, ""))
                ' A spam score of 0 gets a green bullet and no hit list. Any other score gets a
                ' red bullet plus a bordered box with the SpamTreffer text, with carriage returns
                ' trimmed from both ends and then line feeds.
                If msgItem.SpamScore = 0 Then
                    .Controls.Add(CreateDetailLabel("Spamwert:", "bullet_ball_glass_green.png", posi, False))
                    .Controls.Add(Me.CreateDetailWertLabel(msgItem.SpamScore.ToString, posi, ""))
                Else
                    .Controls.Add(CreateDetailLabel("Spamwert:", "bullet_ball_glass_red.png", posi, False))
                    .Controls.Add(Me.CreateDetailWertLabel(msgItem.SpamScore.ToString, posi, ""))
                    .Controls.Add(Me.CreateDetailWertLabel2(msgItem.SpamTreffer.Trim(ControlChars.Cr).Trim(ControlChars.Lf), posi))
                End If
                ' The final posi already includes every label and its gap, so adding the bottom
                ' padding gives the exact panel height.
                .Height = posi + .DockPadding.Bottom
                .CanToggle = True
                .ResumeLayout()
            End With
        End If
    End Sub

#End Region

#Region " Menüdefinitionen "

#Region " Menu Datei "


    ''' <summary>
    ''' Closing from the File menu only minimizes the window. The form stays open.
    ''' </summary>
    Private Sub mnuDatei_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatei_Close.Click
        Me.WindowState = Windows.Forms.FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Shared by the Exit menu item and the off button. osExit is set before Application.Exit,
    ''' because Application.Exit raises the closing events of open forms right away and they can
    ''' read the flag.
    ''' </summary>
    Private Sub mnuDatei_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatei_Exit.Click, btn_OFF.Click
        osExit = True
        Application.Exit()
    End Sub

#End Region

#Region " Menu Extras "

    Private Sub mnuExtras_ListClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExtras_ListClear.Click
        ' Button2 makes "No" the default answer. A Yes only empties each server's in-memory
        ' Messages list, and servers whose list is Nothing are skipped.
        Dim Answer As System.Windows.Forms.DialogResult = MessageBox.Show("Es werden alle Ergebnisse der Abfragen gelöscht und die Listen selbst werden geleert. Es werden keine Änderungen am Postfach selbst vorgenommen. Möchten Sie die Ergebnisslisten jetzt löschen?", _
             "Listen leeren", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If Answer = Windows.Forms.DialogResult.Yes Then
            Dim myServer As clsPOP3Server
            For Each myServer In Main.Servers
                If Not myServer.Messages Is Nothing Then
                    myServer.Messages.Clear()
                End If
            Next
        End If
        ' Runs whatever the answer was, so the list view is always redrawn from the current server
        ' data.
        Data_show()
    End Sub

    Private Sub mnuExtras_SpamTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExtras_SpamTest.Click
        Main.StartSpamTest(False)
    End Sub

#End Region

#Region " Menu Hilfe "

    Private Sub mnuHelp_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Info.Click
        Main.MenuViewAbout(Me, EventArgs.Empty)
    End Sub

#End Region

#Region " Menu Ansicht "

    ''' <summary>
    ''' Each view handler serves both a menu item and its grid button. It marks that filter button
    ''' as selected and then redraws the list through Data_show.
    ''' </summary>
    Private Sub mnuView_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_All.Click, grdButton_Show_All.Click
        grdButton_Show_All.Selected = True
        Me.Data_show()
    End Sub

    Private Sub mnuView_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_Del.Click, grdButton_Show_Del.Click
        grdButton_Show_Del.Selected = True
        Me.Data_show()
    End Sub

    Private Sub mnuView_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_OK.Click, grdButton_Show_OK.Click
        grdButton_Show_OK.Selected = True
        Me.Data_show()
    End Sub

    Private Sub mnuView_Spam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_Spam.Click, grdButton_Show_Spam.Click
        grdButton_Show_Spam.Selected = True
        Me.Data_show()
    End Sub

#End Region

#Region " Menu Ansicht - Felder "

    ''' <summary>
    ''' The three area handlers store the layout choice in the application settings and then let
    ''' FormView apply it.
    ''' </summary>
    Private Sub mnuView_BereichAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_BereichAus.Click
        Main.AppSetting.showFrmField = myEnums.showField.showNone
        FormView()
    End Sub

    Private Sub mnuView_BereichLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_BereichLinks.Click
        Main.AppSetting.showFrmField = myEnums.showField.showLeft
        FormView()
    End Sub

    Private Sub mnuView_BereichRechts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_BereichRechts.Click
        Main.AppSetting.showFrmField = myEnums.showField.showRight
        FormView()
    End Sub

    ''' <summary>
    ''' Flips the menu check, stores it in the settings and applies it to the status bar, so all
    ''' three stay in step. mnuView_Tipps does the same for the notifier.
    ''' </summary>
    Private Sub mnuView_Status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_Status.Click
        Me.mnuView_Status.Checked = Not Me.mnuView_Status.Checked
        Main.AppSetting.StatusBar = Me.mnuView_Status.Checked
        Me.StatusBar1.Visible = Main.AppSetting.StatusBar
    End Sub
    Private Sub mnuView_Tipps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_Tipps.Click
        Me.mnuView_Tipps.Checked = Not Me.mnuView_Tipps.Checked
        Main.AppSetting.TippsBar = Me.mnuView_Tipps.Checked
        Me.OsNotifier1.Visible = Main.AppSetting.TippsBar
    End Sub

#End Region

#Region " Menu Bearbeiten "

    ''' <summary>
    ''' Runs as the Edit menu opens. The edit handlers below read lvw1.FocusedItem.Tag without a
    ''' null check, so they are enabled only while an item has focus.
    ''' </summary>
    Private Sub mnuMain_Edit_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMain_Edit.Popup
        Dim EditEnable As Boolean = Not (lvw1.FocusedItem Is Nothing)

        Me.mnuEdit_View.Enabled = EditEnable
        Me.mnuEdit_Role.Enabled = EditEnable
        Me.mnuEdit_Subject.Enabled = EditEnable
        Me.mnuEdit_From.Enabled = EditEnable
        Me.mnuEdit_White.Enabled = EditEnable
        Me.mnuEdit_Del.Enabled = EditEnable
    End Sub

    ''' <summary>
    ''' Shows the full source of the focused e-mail in the body panel. The full text is fetched from
    ''' the server only on first use and is then kept in MailText.
    ''' </summary>
    Private Sub mnuEdit_View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_View.Click
        Dim myEmail As clsEMail = CType(lvw1.FocusedItem.Tag, clsEMail)
        With myEmail
            ' The text is treated as not yet loaded only while MailText is empty, so later calls
            ' skip the server round trip.
            If .MailText.Equals(String.Empty) Then
                Cursor.Current = Cursors.WaitCursor
                ' Searches each server's message list for this exact e-mail object and downloads
                ' it by MailNumber from the first server that holds it. If no server holds it,
                ' MailText stays empty and the body panel shows an empty text.
                For Each myServer As clsPOP3Server In Main.Servers
                    With myServer
                        If Not .Messages Is Nothing Then
                            If .Messages.Contains(myEmail) Then
                                myEmail.MailText = .getCompleteMail(myEmail.MailNumber)
                                Exit For
                            End If
                        End If
                    End With
                Next
                Cursor.Current = Cursors.Default
            End If
            With Me.BodyText1
                .TextTyp = myEnums.iTextTyp.Body
                .Text = myEmail.MailText
            End With
        End With
        If Not XPanderBody.IsExpanded Then XPanderBody.Expand()
    End Sub

    Private Sub mnuEdit_Role_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Role.Click
        ' The menu item's own text serves as the message box title, so the title matches the menu
        ' wording.
        Dim myCaption As String = CType(Me.mnuEdit_Role, MenuItem).Text
        Dim myEmail As clsEMail = CType(lvw1.FocusedItem.Tag, clsEMail)

        MessageBox.Show("Spamwert: " & myEmail.SpamScore.ToString & vbCrLf & vbCrLf & _
                      myEmail.SpamTreffer, myCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub mnuEdit_Subject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Subject.Click
        Dim myEmail As clsEMail = CType(lvw1.FocusedItem.Tag, clsEMail)
        ' OpenOption is called before myFrmOption is used, so the options form is available when
        ' the subject is added to the spam subject list.
        Main.OpenOption()
        Main.myFrmOption.AddWord2List(myEmail.Subject, myEnums.SpamPath.spSubject)
    End Sub

    Private Sub mnuEdit_From_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_From.Click
        Dim myEmail As clsEMail = CType(lvw1.FocusedItem.Tag, clsEMail)
        ' Same order as the subject handler, but the sender goes to the spam sender list.
        Main.OpenOption()
        Main.myFrmOption.AddWord2List(myEmail.From, myEnums.SpamPath.spFrom)
    End Sub

    Private Sub mnuEdit_White_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_White.Click
        Dim myEmail As clsEMail = CType(lvw1.FocusedItem.Tag, clsEMail)
        Main.OpenOption()
        ' Takes the sender from lvItem's tag, the same item showAufgaben reads, and adds it to the
        ' whitelist.
        Main.myFrmOption.AddWord2List(CType(lvItem.Tag, clsEMail).From, myEnums.SpamPath.WhiteList)
    End Sub

    Private Sub mnuEdit_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit_Del.Click
        ' Toggles the delete mark on the menu and copies it to the focused list item's check box.
        ' If there is no focused item, the NullReferenceException is caught and only a beep is
        ' given.
        Try
            mnuEdit_Del.Checked = Not mnuEdit_Del.Checked
            lvw1.FocusedItem.Checked = mnuEdit_Del.Checked
        Catch ex As System.Exception
            Beep()
        End Try
    End Sub

#End Region

#End Region

#Region " General Buttons "

#Region " btn_ReadAll "

    ''' <summary>
    ''' Shared by the toolbar button and the menu item. Unlike the single-account handlers, it
    ''' passes an empty server name.
    ''' </summary>
    Private Sub btn_ReadAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadAll.Click, mnuDatei_ReadAll.Click
        Me.StartKontenabfrage("")
    End Sub

#End Region

#Region " btn_DelAll "

    ''' <summary>
    ''' Before deleting, the accounts panel is opened, the filter is reset to All, the list is
    ''' cleared with a progress message and the mail detail is reset. showKontoDetail is then given
    ''' "IDall". Only after that does it wait on the check timer and start deleting the marked
    ''' mails.
    ''' </summary>
    Private Sub btn_DelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DelAll.Click, mnuDatei_Del.Click
        If Not XPanderKonten.IsExpanded Then XPanderKonten.Expand()
        If Not grdButton_Show_All.Selected Then
            grdButton_Show_All.Selected = True
        End If
        lvw1.Items.Clear()
        lvw1.NoItemsMessage = "Markierte E-Mail werden gelöscht!"
        Me.showMailDetail(Nothing)
        Me.showKontoDetail("IDall")
        Main.TimerCheck.Wait()
        Main.Servers.startEmailDelete()

    End Sub

#End Region

#Region " btn_OpenClient "

    Private Sub btn_OpenClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OpenClient.Click, mnuDatei_Client.Click
        ' GetDefaultEMailClient returns Nothing when no client can be found. In that case a
        ' message is shown; otherwise the client is started and this window is hidden.
        Dim DefaultEmailClient As String = Tools.GetDefaultEMailClient

        If DefaultEmailClient Is Nothing Then
            MessageBox.Show("Ihr Standard EMail Client konnte leider nicht ermittelt werden")
        Else
            Process.Start(DefaultEmailClient)
            Me.Hide()
        End If
    End Sub

#End Region

#Region " btn_Option "

    Private Sub btn_Option_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Option.Click, mnuExtras_Option.Click
        Main.OpenOption()
    End Sub

#End Region

#Region " Hover Button Definitionen"

    ''' <summary>
    ''' Shows the single-account submenu as a popup at the mouse position. A MenuItem can belong to
    ''' only one menu, so the items are moved into a temporary context menu and then moved back.
    ''' </summary>
    Private Sub HoverGradientButton_CTXMenu_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HoverGradientButton_CTXMenu.MouseDown
        Dim myCTXMenu As New ContextMenu
        ' Array of Count - 1 upper bound, so its length equals the item count, and an empty
        ' submenu gives an empty array. CopyTo requires every submenu item to be a ucMenuItem.
        Dim myTmpMenuItems(mnuDatei_ReadOne.MenuItems.Count - 1) As ucMenuItem

        mnuDatei_ReadOne.MenuItems.CopyTo(myTmpMenuItems, 0)
        myCTXMenu.MenuItems.AddRange(myTmpMenuItems)
        ' ContextMenu.Show does not return until the popup closes, so the items are moved back
        ' only after the user has made a choice.
        myCTXMenu.Show(HoverGradientButton_CTXMenu, New System.Drawing.Point(e.X, e.Y))
        mnuDatei_ReadOne.MenuItems.AddRange(myTmpMenuItems)
    End Sub

#End Region

#Region " Start Kontenabfrage "

    Private Sub EinzelkontenMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Menu captions write a literal ampersand as "&&". Replacing it with "&" gives back the
        ' real account name, for example "A&&B" becomes "A&B".
        StartKontenabfrage(Replace(CType(sender, MenuItem).Text.ToString, "&&", "&"))
    End Sub

    Private Sub EinzelKontoAbfrage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Takes the account name from the caption the details panel shows while an account is
        ' selected.
        StartKontenabfrage(Me.XPanderDetails.CaptionText)
    End Sub

    ''' <summary>
    ''' Resets the view to the All filter, clears the list with a search message and clears the mail
    ''' detail. It then waits on the check timer, sets the progress bar and starts the account check
    ''' for Servername.
    ''' </summary>
    Private Sub StartKontenabfrage(ByVal Servername As String)
        If Not Me.grdButton_Show_All.Selected Then Me.grdButton_Show_All.Selected = True
        Me.lvw1.Items.Clear()
        Me.lvw1.NoItemsMessage = "Es werden neue E-Mail gesucht!"
        Me.showMailDetail(Nothing)
        Main.TimerCheck.Wait()
        Me.progress1.progress = -1
        Main.Servers.CheckKonto(Servername)

    End Sub

#End Region

#End Region

#Region " Aufgaben Panel "

    ''' <summary>
    ''' Refills the tasks panel for the given detail kind. None hides it, Konto adds one query link
    ''' and eMail adds the mail links. The kind is kept in the panel's Tag.
    ''' </summary>
    Private Sub showAufgaben(ByVal Value As myEnums.DetailStatus)
        Dim posi As Integer = XPanderAufgaben.DockPadding.Top
        Dim PosiX As Integer = XPanderAufgaben.DockPadding.Left

        XPanderAufgaben.Controls.Clear()

        Select Case Value
            Case myEnums.DetailStatus.None
                XPanderAufgaben.Visible = False
            Case myEnums.DetailStatus.Konto
                XPanderAufgaben.Visible = True
                XPanderAufgaben.CaptionText = "Kontoaufgaben"
                If Not XPanderAufgaben.IsExpanded Then XPanderAufgaben.Expand()

                ' posi is passed into CreateLinkLabel's ByRef PosiX parameter, which is the
                ' vertical position and is moved down. The horizontal position is always 6.
                Dim linkButton_KontoAbfrage As LinkLabel = CreateLinkLabel("Konto_Open", "Kontoabfrage starten", "reload16.png", posi, PosiX)
                XPanderAufgaben.Controls.Add(linkButton_KontoAbfrage)

                XPanderAufgaben.Height = linkButton_KontoAbfrage.Top + linkButton_KontoAbfrage.Height + XPanderAufgaben.DockPadding.Bottom

            Case myEnums.DetailStatus.eMail
                XPanderAufgaben.Visible = True
                XPanderAufgaben.CaptionText = "E-Mailaufgaben"
                If Not XPanderAufgaben.IsExpanded Then XPanderAufgaben.Expand()

                ' The mail links reuse the Edit menu captions, so the panel and the menu show the
                ' same wording. The names given here must match the Case labels in
                ' AufgabenLinkClick.
                Dim linkbutton_EMailLoeschen As LinkLabel = CreateLinkLabel("Mail_Del", CType(Me.mnuEdit_Del, MenuItem).Text, "cleanup16.png", posi, PosiX)
                XPanderAufgaben.Controls.Add(linkbutton_EMailLoeschen)

                XPanderAufgaben.Controls.Add(CreateLinkLabel("Mail_Subject", CType(Me.mnuEdit_Subject, MenuItem).Text, "alert16.png", posi, PosiX))
                XPanderAufgaben.Controls.Add(CreateLinkLabel("Mail_From", CType(Me.mnuEdit_From, MenuItem).Text, "alert16.png", posi, PosiX))
                XPanderAufgaben.Controls.Add(CreateLinkLabel("Mail_White", CType(Me.mnuEdit_White, MenuItem).Text, "love16.png", posi, PosiX))

                Dim linkbutton_EMailView As LinkLabel = CreateLinkLabel("Mail_View", CType(Me.mnuEdit_View, MenuItem).Text, "search-bar.png", posi, PosiX)
                XPanderAufgaben.Controls.Add(linkbutton_EMailView)

                ' The "why spam" link is added only for suspected spam. This reads lvItem's tag,
                ' so lvItem must already hold the e-mail being shown.
                If CType(Me.lvItem.Tag, clsEMail).Spamverdacht Then
                    XPanderAufgaben.Controls.Add(CreateLinkLabel("Mail_Why", CType(Me.mnuEdit_Role, MenuItem).Text, "frage16.png", posi, PosiX))
                End If
                ' posi has moved past the last link and its 2-pixel gap, so adding the bottom
                ' padding gives the panel height.
                XPanderAufgaben.Height = posi + XPanderAufgaben.DockPadding.Bottom

        End Select
        XPanderAufgaben.Tag = Value
    End Sub

    ''' <summary>
    ''' The account link's Name is passed on to showKontoDetail as the account key.
    ''' </summary>
    Private Sub KontoLinkClick(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Me.showKontoDetail(CType(sender, LinkLabel).Name)
    End Sub

    ''' <summary>
    ''' Sends a task link click to the matching Edit menu handler by link name. A name with no Case
    ''' here does nothing.
    ''' </summary>
    Private Sub AufgabenLinkClick(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Select Case CType(sender, LinkLabel).Name
            Case "Mail_Del"
                mnuEdit_Del_Click(sender, New EventArgs)
            Case "Mail_Subject"
                mnuEdit_Subject_Click(sender, New EventArgs)
            Case "Mail_From"
                mnuEdit_From_Click(sender, New EventArgs)
            Case "Mail_Why"
                mnuEdit_Role_Click(sender, New EventArgs)
            Case "Mail_White"
                mnuEdit_White_Click(sender, New EventArgs)
            Case "Mail_View"
                mnuEdit_View_Click(sender, New EventArgs)
        End Select

    End Sub

    ''' <summary>
    ''' Builds one task link at x 6 and y PosiX, then moves PosiX down by the link's height plus 2.
    ''' Every link it creates is wired to AufgabenLinkClick.
    ''' </summary>
    Private Function CreateLinkLabel(ByVal Name As String, ByVal Text As String, ByVal Bitmap As String, ByRef PosiX As Integer, ByVal PosiY As Integer) As LinkLabel
        Dim LinkLabel1 As New System.Windows.Forms.LinkLabel

        With LinkLabel1
            .Name = Name
            ' PicSpace at the front leaves room for the left-aligned icon. The LinkArea below
            ' starts after it, so only the caption is clickable. Example: with a PicSpace of 4
            ' characters and a 7-character caption, the link covers characters 4 to 10.
            .Text = PicSpace & Text
            .Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .LinkColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(223, Byte), Integer))
            .LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
            .LinkArea = New System.Windows.Forms.LinkArea(PicSpace.Length, Text.Length)
            .TextAlign = ContentAlignment.MiddleLeft
            .ImageAlign = ContentAlignment.MiddleLeft
            .Image = GetDLLEmbeddedBitmap(Bitmap)
            .BackColor = System.Drawing.Color.Transparent
            .AutoSize = True
            .Location = New Point(6, PosiX)

            AddHandler .LinkClicked, AddressOf AufgabenLinkClick
        End With
        PosiX += LinkLabel1.Height + 2

        Return LinkLabel1
    End Function

#End Region

#Region " Konten Panel "

    ''' <summary>
    ''' Builds a fixed-size account link at y PosiX. UseMnemonic False shows an "&amp;" in an
    ''' account name as written. Tag is set to False here, while CreateKontoLabel sets True.
    ''' </summary>
    Private Function CreateKontoLinklabel(ByVal name As String, ByVal Text As String, ByVal PosiX As Integer) As LinkLabel
        Dim LinkLabel1 As New LinkLabel

        With LinkLabel1
            .Name = name
            .Text = Text
            .Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Location = New Point(6, PosiX)

            .Size = New System.Drawing.Size(125, 15)
            .TextAlign = ContentAlignment.MiddleLeft
            .UseMnemonic = False
            .LinkColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(223, Byte), Integer))
            .LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
            .Tag = False
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left

            AddHandler .LinkClicked, AddressOf KontoLinkClick
        End With

        Return LinkLabel1
    End Function

    ''' <summary>
    ''' Builds a value label that is anchored to the right edge of the accounts panel.
    ''' </summary>
    Private Function CreateKontoLabel(ByVal name As String, ByVal Text As String, ByVal PosiX As Integer) As Label
        Dim nLabel1 As New Label

        With nLabel1
            .Text = Text
            .Name = name
            .Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .AutoSize = True
            ' AutoSize has already sized the label to its text by this point. Its width then
            ' places it 2 pixels from the accounts panel's right edge.
            .Location = New Point(Me.XPanderKonten.Width - .Width - 2, PosiX)
            .TextAlign = ContentAlignment.MiddleRight
            .UseMnemonic = False
            .ForeColor = Color.DarkBlue
            .Anchor = AnchorStyles.Top Or AnchorStyles.Right
            .Tag = True
            .BringToFront()
        End With

        Return nLabel1
    End Function
#End Region

#Region " CreatDetailsLabel "

    ''' <summary>
    ''' Builds a caption label with an icon at x 6 and y PosiX. When AddPosiX is False, PosiX is
    ''' left unchanged, so the next value label is placed on the same row.
    ''' </summary>
    Private Function CreateDetailLabel(ByVal Text As String, ByVal Bitmap As String, ByRef PosiX As Integer, Optional ByVal AddPosiX As Boolean = True) As Label
        Dim nLabel1 As New Label()

        With nLabel1
            .Text = PicSpace & Text
            .Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .ForeColor = Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(223, Byte), Integer))
            .TextAlign = ContentAlignment.MiddleLeft
            .ImageAlign = ContentAlignment.MiddleLeft
            .Image = GetDLLEmbeddedBitmap(Bitmap)
            .BackColor = Color.Transparent
            .AutoSize = True
            .Location = New Point(6, PosiX)

            .Anchor = AnchorStyles.Top Or AnchorStyles.Left

            If AddPosiX Then PosiX += nLabel1.Height + 1
        End With
        Return nLabel1
    End Function

    ''' <summary>
    ''' Builds a bold value label aligned to the right and always moves PosiX down by its height
    ''' plus 1. The Size set first is replaced once AutoSize sizes the label to its text.
    ''' </summary>
    Private Function CreateDetailWertLabel(ByVal Text As String, ByRef PosiX As Integer, Optional ByVal sName As String = "") As Label
        Dim nLabel1 As New Label()

        With nLabel1
            .Name = sName
            .Size = New System.Drawing.Size(XPanderDetails.Width - .Location.X - 2, 24)
            .Text = Text
            .Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            .AutoSize = True
            ' The horizontal position is worked out from XPanderKonten's width and the label's
            ' auto-sized width, and the right anchor then keeps that offset when the panel is
            ' resized.
            .Location = New Point(Me.XPanderKonten.Width - .Width - 2, PosiX)
            .TextAlign = ContentAlignment.MiddleRight
            .UseMnemonic = False
            .ForeColor = Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
            .BackColor = System.Drawing.Color.Transparent
            .Anchor = AnchorStyles.Top Or AnchorStyles.Right

            PosiX += nLabel1.Height + 1
        End With
        Return nLabel1
    End Function

    ''' <summary>
    ''' Builds the bordered red hit list box spanning the details panel. Its height is measured so
    ''' that the wrapped text fits completely.
    ''' </summary>
    Private Function CreateDetailWertLabel2(ByVal Text As String, ByRef PosiX As Integer) As Label
        Dim nLabel1 As New Label()

        With nLabel1
            .Name = "Status"
            .Text = Text
            .Font = New Font("Tahoma", 6.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Location = New System.Drawing.Point(6, PosiX)
            .Width = XPanderDetails.Width - .Location.X - 2

            .TextAlign = ContentAlignment.TopCenter
            .UseMnemonic = False
            .ForeColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
            .BackColor = System.Drawing.Color.Transparent
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

            Dim myGraphic As Graphics = .CreateGraphics
            ' MeasureString wraps the text at the label width, and the 2 extra pixels leave room
            ' for the FixedSingle border. The Graphics object is disposed right after measuring.
            .Height = Convert.ToInt32(myGraphic.MeasureString(.Text, .Font, .Width).Height) + 2
            myGraphic.Dispose()
            ' Moves PosiX down by the full box height with no gap, so the panel height worked out
            ' in showMailDetail includes the box.
            PosiX += .Height
        End With

        Return nLabel1
    End Function


#End Region

End Class
