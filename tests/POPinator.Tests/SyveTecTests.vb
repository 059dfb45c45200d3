Imports syveTec
Imports syveTec.VALBEVEXUserControl

Public Class SyveTecTests

    <Fact>
    Public Sub NavBarMovesThroughItsListAndShowsThePosition()
        ' The bar sits on a form so that the form's BindingContext can hand it a CurrencyManager.
        ' AutoText produces the caption "Eintrag x von n".
        Using form As New Form, bar As New NavBar With {.AutoText = True}
            form.Controls.Add(bar)
            Dim accounts As New List(Of String) From {"a", "b", "c"}
            bar.BindingManager = CType(form.BindingContext(accounts), CurrencyManager)

            ' At the first entry the first and back buttons are off and only forward is on.
            Assert.Equal("Eintrag 1 von 3", bar.lblCaption.Text)
            Assert.False(bar.gotoFirst.Enabled)
            Assert.False(bar.gotoPrev.Enabled)
            Assert.True(bar.gotoNext.Enabled)

            ' The button clicks move the shared CurrencyManager, and the caption and button states
            ' follow its Position.
            bar.gotoNext.PerformClick()
            Assert.Equal(1, bar.BindingManager.Position)
            Assert.Equal("Eintrag 2 von 3", bar.lblCaption.Text)
            Assert.True(bar.gotoPrev.Enabled)

            bar.gotoEnd.PerformClick()
            Assert.Equal(2, bar.BindingManager.Position)
            Assert.Equal("Eintrag 3 von 3", bar.lblCaption.Text)
            Assert.False(bar.gotoNext.Enabled)
            Assert.False(bar.gotoEnd.Enabled)

            bar.gotoFirst.PerformClick()
            Assert.Equal(0, bar.BindingManager.Position)
        End Using
    End Sub

    <Fact>
    Public Sub ListViewSortsByTheClickedColumnAndTurnsTheOrderOnASecondClick()
        Using form As New Form, list As New ucListView With {.View = View.Details}
            form.Controls.Add(list)
            list.Columns.Add("Name")
            list.Columns.Add("Ort")
            For Each row As String() In {New String() {"b", "Zug"}, New String() {"c", "Aue"}, New String() {"a", "Bonn"}}
                list.Items.Add(New ListViewItem(row))
            Next
            ' Reads a column's texts in the order the list currently shows them.
            Dim order As Func(Of Integer, String) = Function(col) String.Join(",", list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(col).Text))

            ' The first sort of a column is ascending and a second sort of the same column is
            ' descending. Moving to another column starts ascending again.
            list.SortColumn(0)
            Assert.Equal("a,b,c", order(0))
            list.SortColumn(0)
            Assert.Equal("c,b,a", order(0))
            list.SortColumn(1)
            Assert.Equal("Aue,Bonn,Zug", order(1))
        End Using
    End Sub

    <Fact>
    Public Sub HoverButtonsActAsOptionGroupsAndCheckBoxes()
        Using panel As New Panel
            ' Two option groups: selecting within group 1 must leave the selected button of group
            ' 2 alone.
            Dim first As New HoverGradientButton With {.ButtonType = HoverGradientButton.HoverButtonType.RadioButton, .OptionGroup = 1, .Selected = True}
            Dim second As New HoverGradientButton With {.ButtonType = HoverGradientButton.HoverButtonType.RadioButton, .OptionGroup = 1}
            Dim otherGroup As New HoverGradientButton With {.ButtonType = HoverGradientButton.HoverButtonType.RadioButton, .OptionGroup = 2, .Selected = True}
            Dim check As New HoverGradientButton With {.ButtonType = HoverGradientButton.HoverButtonType.CheckBox}
            Dim plain As New HoverGradientButton
            panel.Controls.AddRange({first, second, otherGroup, check, plain})
            Dim clicks As Integer
            ' Adds 1 if the button is already selected when Click is raised and 100 if not. A
            ' total of 1 proves Selected is set before the event.
            AddHandler second.Click, Sub(s, e) clicks += If(second.Selected, 1, 100)

            second.PerformClick()
            Assert.Equal(1, clicks)
            Assert.False(first.Selected)
            Assert.True(otherGroup.Selected)

            ' A CheckBox button toggles on each click.
            check.PerformClick()
            Assert.True(check.Selected)
            check.PerformClick()
            Assert.False(check.Selected)

            ' A plain button never becomes selected and leaves the radio buttons as they were.
            plain.PerformClick()
            Assert.False(plain.Selected)
            Assert.True(second.Selected)
        End Using
    End Sub

    <Fact>
    Public Sub MessagesRefuseADuplicateKeyAndTheNotifierSkipsIgnoredOnes()
        Dim msgs As New OSMessages
        ' Keys must be unique. ThrowsAny accepts any exception type for the duplicate.
        msgs.Add("eins", OSMessage.MessageImportanceConstants.Headline, Nothing, "k1")
        Assert.ThrowsAny(Of Exception)(Sub() msgs.Add("noch eins", OSMessage.MessageImportanceConstants.General, Nothing, "k1"))
        msgs.Add("zwei", OSMessage.MessageImportanceConstants.General, Nothing, "k2")
        msgs.Add("drei", OSMessage.MessageImportanceConstants.General, Nothing, "k3")
        msgs.Add("vier", OSMessage.MessageImportanceConstants.General, Nothing, "k4")
        ' Removing by the item fetched by key and then assigning through the key keeps "ZWEI" in
        ' first place, so assignment replaces in place.
        msgs.Remove(msgs("k1"))
        msgs("k2") = New OSMessage With {.Text = "ZWEI", .Key = "k2"}
        Assert.Equal({"ZWEI", "drei", "vier"}, msgs.Cast(Of OSMessage).Select(Function(m) m.Text))
        ' The index is zero-based, so this marks "drei". Ignored messages stay in the collection,
        ' as the count of 3 confirms.
        msgs(1).Ignore = True

        Using notifier As New OSNotifier
            Dim shown As New List(Of String)
            AddHandler notifier.MessageChange, Sub(m) shown.Add(m.Text)
            notifier.DisplayMessages(msgs)
            ' The private timer handler is called directly to step to the next message without
            ' waiting. The expected sequence shows the step skips "drei" and that DisplayMessages
            ' starts again at the first message.
            Dim tick As Reflection.MethodInfo = GetType(OSNotifier).GetMethod("tmrControl_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            tick.Invoke(notifier, New Object() {Nothing, EventArgs.Empty})
            ' Shown again, e.g. when the user comes back to the tab.
            notifier.DisplayMessages(msgs)
            Assert.Equal({"ZWEI", "vier", "ZWEI"}, shown)
            Assert.Equal(3, msgs.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TheNotifiersTextStaysInsideBesideTheIcon()
        ' The control is 208 by 29 pixels and the bitmap gives the paint handler a real Graphics
        ' to draw on.
        Using notifier As New OSNotifier With {.Size = New Size(208, 29)}, image As New Bitmap(208, 29), g As Graphics = Graphics.FromImage(image)
            notifier.DisplayMessage(New OSMessage With {.Text = "Hilfe", .Importance = OSMessage.MessageImportanceConstants.Headline})
            ' The private paint handler is invoked directly because it is where the text control
            ' gets its place.
            Dim paint As Reflection.MethodInfo = GetType(OSNotifier).GetMethod("OSNotifier_Paint", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            paint.Invoke(notifier, New Object() {notifier, New PaintEventArgs(g, New Rectangle(0, 0, 208, 29))})
            Dim text As Control = notifier.Controls(0)
            ' The text starts at x 29, equal to the control height, and ends 3 pixels short of the
            ' 208-pixel width.
            Assert.Equal(29, text.Left)
            Assert.Equal(205, text.Right)
        End Using
    End Sub

    Private Class ClickableList
        Inherits ucListView
        ''' <summary>
        ''' Makes the protected OnMouseUp reachable, so a click can be simulated at client
        ''' coordinates.
        ''' </summary>
        Public Sub ClickAt(ByVal x As Integer, ByVal y As Integer)
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        End Sub
    End Class

    <Fact>
    Public Sub AClickReportsTheColumnShownUnderTheMouse()
        Using form As New Form, list As New ClickableList With {.View = View.Details, .Dock = DockStyle.Fill}
            form.Controls.Add(list)
            list.Columns.Add("Name", 100)
            list.Columns.Add("Ort", 80)
            list.Items.Add(New ListViewItem(New String() {"a", "Aue"}))
            ' With "Ort" (80 px) shown first, x 50 falls on Ort and x 150 on Name. The expected
            ' {1, 0} shows the event reports the Columns index, not the display position.
            list.Columns(1).DisplayIndex = 0
            ' The form is shown so the list has a handle and item Bounds returns real coordinates.
            form.Show()
            Dim clicked As New List(Of Integer)
            AddHandler list.ClickOnItem, Sub(item, column, rect, e) clicked.Add(column)
            Dim row As Rectangle = list.Items(0).Bounds
            list.ClickAt(50, row.Top + row.Height \ 2)
            list.ClickAt(150, row.Top + row.Height \ 2)
            Assert.Equal({1, 0}, clicked)
        End Using
    End Sub

    <Fact>
    Public Sub GridLinesComeBackOnceTheEmptyListGetsItems()
        Using form As New Form, list As New ucListView With {.View = View.Details, .Dock = DockStyle.Fill, .GridLines = True}
            form.Controls.Add(list)
            list.Columns.Add("Name", 100)
            form.Show()
            list.Refresh()
            ' The cast reads the ListView property itself, which is off while the list is empty
            ' even though True was set. Refresh forces the paint after which the value is checked.
            Assert.False(CType(list, ListView).GridLines)
            list.Items.Add("a")
            list.Refresh()
            Assert.True(CType(list, ListView).GridLines)
        End Using
    End Sub

End Class
