Partial Public Class frmOptions
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Tests the account that the NavBar shows; a positive test marks it tested, so that it can be
  ''' enabled.
  ''' </summary>
  Private Sub HoverGradientButton_TEST_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverGradientButton_TEST.Click
    NavBar1.BindingManager.EndCurrentEdit()
    Dim server As New clsPOP3Server(Nothing)
    server.ServerSettings = CType(NavBar1.BindingManager.Current, clsPOP3ServerSetting)
    Cursor.Current = Cursors.WaitCursor
    Dim result As String = server.Test()
    Cursor.Current = Cursors.Default
    NavBar1.BindingManager.Refresh()
    TopMost = False
    MessageBox.Show(result, HoverGradientButton_TEST.Text, MessageBoxButtons.OK, If(server.ServerSettings.Tested, MessageBoxIcon.Information, MessageBoxIcon.Warning))
    TopMost = True
  End Sub

End Class
