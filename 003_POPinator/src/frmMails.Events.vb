Imports System.Windows.Forms


Partial Public Class frmMails
    Inherits System.Windows.Forms.Form

#Region "Controls"

    Private Sub frmMails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The progress bar sits in the status bar left of the timer panel.
        progress1 = New ProgressStatus
        ' Six pixels shorter than the status bar, with Y = 3 below, centres the bar vertically.
        progress1.Size = New Size(100, StatusBar1.Height - 6)
        ' Sits directly left of placeholder2, StatusBarPanel2 and placeholder1. For example, a bar
        ' 600 wide with 10, 150 and 10 and progress 100 gives X = 330; the right anchor keeps that
        ' gap on resize.
        progress1.Location = New Point(StatusBar1.Width - placeholder2.Width - StatusBarPanel2.Width - placeholder1.Width - progress1.Width, 3)
        progress1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        StatusBar1.Controls.Add(progress1)

        Optionen.setMenuItems()
        ' A saved size of zero in either direction is ignored, so the designer size stays.
        If AppSetting.MailFormSize.Width > 0 AndAlso AppSetting.MailFormSize.Height > 0 Then Me.Size = AppSetting.MailFormSize
        Me.Location = AppSetting.MailFormPos

        ' initForm builds the account panel and view settings before Data_show fills the list.
        initForm()
        Data_show()
    End Sub

    ''' <summary>
    ''' Closing the window only hides it to the tray; the program ends through Exit.
    ''' </summary>
    Private Sub frmMails_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' When osExit is set, the close goes ahead and the program can end.
        If osExit Then Exit Sub
        e.Cancel = True
        Me.Hide()
        If AppSetting.ShowAlertClosing Then
            MessageBox.Show("POPinator läuft im Hintergrund weiter und prüft Ihre Postfächer. Über das Symbol im Infobereich öffnen Sie die Liste wieder oder beenden das Programm.", _
                            "POPinator", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opening the account panel closes the details of a mail, as showing a mail closes the
    ''' account panel.
    ''' </summary>
    Private Sub XPanderKonten_XPanderExpanded(ByVal x As MainLibrary.XPander) Handles XPanderKonten.XPanderExpanded
        ' Tag holds the DetailStatus set by the detail views; only a shown mail's details are
        ' collapsed.
        If CInt(XPanderDetails.Tag) = myEnums.DetailStatus.eMail AndAlso XPanderDetails.IsExpanded Then XPanderDetails.Collapse()
    End Sub

    Private Sub mnuHelp_Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp_Help.Click
        ' HelpNamespace is checked first, so a missing help file shows a message instead of
        ' failing.
        If IO.File.Exists(HelpProvider1.HelpNamespace) Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
        Else
            MessageBox.Show("Die Hilfedatei wurde nicht gefunden:" & vbNewLine & HelpProvider1.HelpNamespace, "Hilfe", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub mnuHelp_Reg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp_Reg.Click
        ShareWare.showEditor()
    End Sub

    ''' <summary>
    ''' Registration is offered only while the program runs as shareware.
    ''' </summary>
    Private Sub mnuMain_Help_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMain_Help.Popup
        ' Checked each time the Help menu opens, so the state is always current.
        mnuHelp_Reg.Enabled = ShareWare.IsShareware
    End Sub

    ''' <summary>
    ''' The help texts of this window for OsNotifier1.
    ''' </summary>
    Private Function GetMsgs(ByVal index As Integer) As syveTec.OSMessages
        Dim msgs As New syveTec.OSMessages
        msgs.Add("POPinator - Ihre Postfächer im Blick", syveTec.OSMessage.MessageImportanceConstants.Headline, Nothing, "nr1")
        msgs.Add(HelpMessage(btn_ReadAll))
        msgs.Add(HelpMessage(HoverGradientButton_CTXMenu))
        msgs.Add(HelpMessage(btn_DelAll))
        msgs.Add(HelpMessage(btn_OpenClient))
        msgs.Add(HelpMessage(btn_Option))
        msgs.Add(HelpMessage(btn_OFF))
        msgs.Add("Filtern Sie die Liste mit den Schaltern über der Liste.", syveTec.OSMessage.MessageImportanceConstants.General, Nothing, "nr2")
        msgs.Add(HelpMessage(grdButton_Show_All))
        msgs.Add(HelpMessage(grdButton_Show_OK))
        msgs.Add(HelpMessage(grdButton_Show_Del))
        msgs.Add(HelpMessage(grdButton_Show_Spam))
        Return msgs
    End Function

    ''' <summary>
    ''' The button of the account details; its click checks the account shown.
    ''' </summary>
    Private Function CreateButtonKonto(ByVal Text As String, ByRef PosiX As Integer) As syveTec.VALBEVEXUserControl.HoverGradientButton
        ' A new button is made on each call; showKontoDetail clears the panel's controls before
        ' adding it.
        Dim btn As New syveTec.VALBEVEXUserControl.HoverGradientButton
        With btn
            .Text = Text
            .Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            .Image = syveTec.clsRes.GetDLLEmbeddedBitmap("reload16.png")
            .ImageAlign = ContentAlignment.MiddleLeft
            .Location = New Point(6, PosiX)
            ' A 6 px left offset and 12 px less width leave equal 6 px margins; the anchor keeps
            ' them on resize.
            .Size = New Size(XPanderDetails.Width - 12, 26)
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            AddHandler .Click, AddressOf EinzelKontoAbfrage_Click
        End With
        ' PosiX is ByRef and moves on by 26 + 4 = 30, so the caller sizes the panel below the
        ' button.
        PosiX += btn.Height + 4
        Return btn
    End Function

#End Region



End Class
