Imports Microsoft.Win32
Imports MainLibrary

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainLibraryTests

    ''' <summary>
    ''' A licence of a product name of the test's own, with no licence file and, if given, the
    ''' first start day kept where the program keeps it.
    ''' </summary>
    Private Shared Function NewLicence(ByVal name As String, ByVal startDay As Date?) As cLicens
        ' Clears the three places a licence keeps state before each run: the registry key under
        ' the current user, a .sys file in the system directory named after the lower-cased name
        ' reversed (for "KeyTest" that is "tsetyek.sys"), and the .lic file beside the program.
        ' Each licence made here therefore starts with no earlier state.
        Registry.CurrentUser.DeleteSubKeyTree("Software\CyveMex\" & name, False)
        IO.File.Delete(IO.Path.Combine(Environment.SystemDirectory, StrReverse(name.ToLower) & ".sys"))
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, name & ".lic"))
        If startDay.HasValue Then
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\CyveMex\" & name)
                ' The first start day is stored under the value CLSID as Base64 of the ASCII bytes
                ' of Date.ToString in the current culture. The licence is built only after this,
                ' so the new cLicens can find that day.
                key.SetValue("CLSID", Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(startDay.Value.ToString)))
            End Using
        End If
        Return New cLicens(name)
    End Function

    <Fact>
    Public Sub TrialEndsAfterThirtyDays()
        ' 31 days back is past the thirty-day trial, so CheckMustExit must return True; 3 days
        ' back must still let the program run.
        Dim expired As cLicens = NewLicence("TrialTestOld", Today.AddDays(-31))
        Assert.True(expired.IsShareware)
        Assert.True(expired.CheckMustExit(False))

        Dim running As cLicens = NewLicence("TrialTestNew", Today.AddDays(-3))
        Assert.Equal(3, running.UsedDays)
        Assert.False(running.CheckMustExit(False))
        ' A second instance with the same name reports the same 3 days, so the count comes from
        ' the stored start day and not from the first object.
        Assert.Equal(3, New cLicens("TrialTestNew").UsedDays)
    End Sub

    <Fact>
    Public Sub RegistrationDialogRefusesEmptyFieldsAndWrongKey()
        Dim licence As cLicens = NewLicence("KeyTest", Nothing)
        Dim owner As String = licence.LicenseOwner
        Dim steps As Integer
        Dim afterEmpty As Integer = -1
        Dim emptyFocus As Boolean
        Dim filledOwner As String = Nothing
        Dim result As Boolean = True
        ' Cleared so that the counts below see only the messages of this test.
        Messages.Clear()

        ' The callback acts only on the licence dialog and counts its visits. The first visit
        ' clears both fields and clicks, the second enters a wrong key, and any later visit leaves
        ' through cmdExit so that showEditor returns.
        WhileModal(Sub() result = licence.showEditor(),
                   Sub(f)
                       Dim dlg As FormLicense = TryCast(f, FormLicense)
                       If dlg Is Nothing Then Return
                       steps += 1
                       Select Case steps
                           Case 1
                               filledOwner = dlg.TextBox1.Text
                               dlg.TextBox1.Text = String.Empty
                               dlg.TextBox2.Text = String.Empty
                               dlg.cmdLizenz.PerformClick()
                               ' Still zero means the empty fields were refused without a message,
                               ' and focus went back to the owner field.
                               afterEmpty = Messages.Count
                               emptyFocus = dlg.ActiveControl Is dlg.TextBox1
                           Case 2
                               dlg.TextBox1.Text = "Tester"
                               dlg.TextBox2.Text = "123456789"
                               dlg.cmdLizenz.PerformClick()
                           Case Else
                               dlg.cmdExit.PerformClick()
                       End Select
                   End Sub)

        Assert.Equal(owner, filledOwner)
        Assert.Equal(0, afterEmpty)
        Assert.True(emptyFocus)
        ' Only the wrong key adds a message. The editor then returns False, leaves the licence
        ' shareware with its owner unchanged, and writes no .lic file.
        Assert.Single(Messages)
        Assert.Contains("nicht freigeschaltet", Messages(0))
        Assert.False(result)
        Assert.True(licence.IsShareware)
        Assert.Equal(owner, licence.LicenseOwner)
        Assert.False(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "KeyTest.lic")))
    End Sub

    Private Class ClickableXPander
        Inherits XPander

        ''' <summary>
        ''' Exposes the protected OnMouseUp so that a test can click at a chosen height, always at x
        ''' = 10 with the left button.
        ''' </summary>
        Public Sub ClickAt(ByVal y As Integer)
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, 10, y, 0))
        End Sub
    End Class

    <Fact>
    Public Sub XPanderCollapsesToItsCaptionAndExpandsAgain()
        Dim x As New ClickableXPander With {.CaptionHeight = 25, .Size = New Size(200, 120), .CanToggle = False}
        Dim expanded As New List(Of XPander)
        AddHandler x.XPanderExpanded, Sub(p) expanded.Add(p)

        ' With CanToggle False, a click on the 25-pixel caption must not collapse the panel.
        x.ClickAt(10)
        Assert.True(x.IsExpanded)

        x.Collapse()
        Assert.False(x.IsExpanded)
        Assert.Equal(25, x.Height)
        x.Expand()
        Assert.Equal(120, x.Height)
        ' So far only Expand has raised XPanderExpanded; neither the first click nor Collapse did.
        Assert.Equal({CType(x, XPander)}, expanded)

        x.CanToggle = True
        ' With toggling on, a click at 60 lies below the caption and changes nothing. Clicks at 10
        ' collapse the panel and then expand it, which raises the event a second time.
        x.ClickAt(60)
        Assert.True(x.IsExpanded)
        x.ClickAt(10)
        Assert.False(x.IsExpanded)
        x.ClickAt(10)
        Assert.True(x.IsExpanded)
        Assert.Equal(2, expanded.Count)
    End Sub

End Class
