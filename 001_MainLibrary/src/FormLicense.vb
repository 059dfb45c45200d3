''' <summary>
''' A license dialog that lets the user enter an owner name and a numeric key and hands them to
''' listeners through the LicenseOnChange event. Whoever handles the event reports the result back
''' by setting iCountLic, and that property updates the displayed license count, the version label
''' and the enabled state of the license button. The count shown in TextBox3 is what cmdExit later
''' reads to choose between an OK and an Abort dialog result. The e-mail and web buttons open sEMail
''' and sWeb through the shell, and they are disabled at load time when those strings are empty.
''' </summary>
Friend Class FormLicense
    Public Event LicenseOnChange(ByVal LicenseOwner As String, ByVal LicenseKey As String)

    ''' <summary>
    ''' Set these before the form loads, because the Load handler checks them only once to disable
    ''' the matching buttons.
    ''' </summary>
    Public sEMail As String = String.Empty, sWeb As String = String.Empty
    Private miCountLic As Int16 = 0
    ''' <summary>
    ''' When bAuto is False a confirmation or error box is shown, so a programmatic setup stays
    ''' silent. A count above zero clears the key box and locks the license button.
    ''' </summary>
    Public Property iCountLic(Optional ByVal bAuto As Boolean = True) As Int16
        Get
            Return miCountLic
        End Get
        Set(ByVal value As Int16)
            miCountLic = value
            Me.TextBox3.Text = value.ToString
            If miCountLic > 0 Then
                Me.txtVersion.Text = "Vollversion"
                Me.TextBox2.Text = String.Empty
                Me.cmdLizenz.Enabled = False
                If Not bAuto Then MessageBox.Show("Vielen Dank, die Software ist nun freigeschaltet.", "Vollversion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If Not bAuto Then MessageBox.Show("Mit den angegebenen Daten konnte das Programm nicht freigeschaltet werden. Bitte überprüfen Sie Ihre Eingaben", "Fehlerhafte Daten", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtVersion.Text = "Shareware"
            End If
        End Set
    End Property

    Private Sub lblTitel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblTitel.Paint
        Dim mBr As Brush
        Dim B As System.Drawing.SizeF = Nothing
        Dim mFr As Brush
        ' The brush is created per paint and never disposed.
        mBr = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(Me.lblTitel.Width, 0), Me.BackColor, Me.XPander1.CaptionRightColor)
        mFr = New SolidBrush(Me.lblTitel.ForeColor)
        e.Graphics.FillRectangle(mBr, Me.ClientRectangle)

        B = e.Graphics.MeasureString(Me.lblTitel.Text, Me.lblTitel.Font)
        ' Centres the text; e.g. a 200-wide label with 80-wide text draws at x = 100 - 40 = 60.
        e.Graphics.DrawString(Me.lblTitel.Text, Me.lblTitel.Font, mFr, Convert.ToInt32(Me.lblTitel.Width / 2) - Convert.ToInt32(B.Width / 2), Convert.ToInt32(Me.lblTitel.Height / 2) - Convert.ToInt32(B.Height / 2))

    End Sub

    Private Sub FormLicense_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If sEMail.Equals(String.Empty) Then Me.cmdEMail.Enabled = False
        If sWeb.Equals(String.Empty) Then Me.cmdInternet.Enabled = False
    End Sub
    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' This reads the text the iCountLic setter wrote, so OK results only after a positive
        ' count has been assigned.
        If Convert.ToInt32(Me.TextBox3.Text) > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        End If
        Me.Close()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Backspace (8) and space (32) are also let through, and every other key is swallowed.
        Select Case Asc(e.KeyChar)
            ' alle Ziffern zulassen 0-9
            Case 48 To 57, 8, 32
            Case Else
                e.Handled = True
        End Select
    End Sub
    Private Sub cmdEMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInternet.Click, cmdEMail.Click
        Dim sStartElement As String = Me.sEMail

        If sender.Equals(Me.cmdEMail) Then
            sStartElement = Me.sEMail
            If Not sStartElement.StartsWith("mailto:") Then sStartElement = "mailto:" & sStartElement
            'do email stuff
        Else
            'do web stuff, this should technically be implied, but I'm paranoid.
            sStartElement = Me.sWeb
            If Not sStartElement.StartsWith("http://") And Not sStartElement.StartsWith("https://") Then sStartElement = "http://" & sStartElement
        End If

        Diagnostics.Process.Start(sStartElement)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLizenz.Click

        If Me.TextBox1.Text.Equals(String.Empty) Or Me.TextBox2.Text.Equals(String.Empty) Then
            ' TextBox1 is focused last, so it wins when both boxes are empty.
            If Me.TextBox2.Text.Equals(String.Empty) Then Me.TextBox2.Focus()
            If Me.TextBox1.Text.Equals(String.Empty) Then Me.TextBox1.Focus()
            Beep()
        Else
            ' No validation happens here. The form changes only when a handler sets iCountLic.
            RaiseEvent LicenseOnChange(Me.TextBox1.Text, Me.TextBox2.Text)
        End If

    End Sub
End Class
