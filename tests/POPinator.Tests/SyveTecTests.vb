Imports syveTec
Imports syveTec.VALBEVEXUserControl

Public Class SyveTecTests

    <Fact>
    Public Sub NavBarMovesThroughItsListAndShowsThePosition()
        Using form As New Form, bar As New NavBar With {.AutoText = True}
            form.Controls.Add(bar)
            Dim accounts As New List(Of String) From {"a", "b", "c"}
            bar.BindingManager = CType(form.BindingContext(accounts), CurrencyManager)

            Assert.Equal("Eintrag 1 von 3", bar.lblCaption.Text)
            Assert.False(bar.gotoFirst.Enabled)
            Assert.False(bar.gotoPrev.Enabled)
            Assert.True(bar.gotoNext.Enabled)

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
            Dim order As Func(Of Integer, String) = Function(col) String.Join(",", list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(col).Text))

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
            Dim first As New HoverGradientButton With {.ButtonType = HoverGradientButton.HoverButtonType.RadioButton, .OptionGroup = 1, .Selected = True}
            Dim second As New HoverGradientButton With {.ButtonType = HoverGradientButton.HoverButtonType.RadioButton, .OptionGroup = 1}
            Dim otherGroup As New HoverGradientButton With {.ButtonType = HoverGradientButton.HoverButtonType.RadioButton, .OptionGroup = 2, .Selected = True}
            Dim check As New HoverGradientButton With {.ButtonType = HoverGradientButton.HoverButtonType.CheckBox}
            Dim plain As New HoverGradientButton
            panel.Controls.AddRange({first, second, otherGroup, check, plain})
            Dim clicks As Integer
            AddHandler second.Click, Sub(s, e) clicks += If(second.Selected, 1, 100)

            second.PerformClick()
            Assert.Equal(1, clicks)
            Assert.False(first.Selected)
            Assert.True(otherGroup.Selected)

            check.PerformClick()
            Assert.True(check.Selected)
            check.PerformClick()
            Assert.False(check.Selected)

            plain.PerformClick()
            Assert.False(plain.Selected)
            Assert.True(second.Selected)
        End Using
    End Sub

    <Fact>
    Public Sub MessagesRefuseADuplicateKeyAndTheNotifierSkipsIgnoredOnes()
        Dim msgs As New OSMessages
        msgs.Add("eins", OSMessage.MessageImportanceConstants.Headline, Nothing, "k1")
        Assert.ThrowsAny(Of Exception)(Sub() msgs.Add("noch eins", OSMessage.MessageImportanceConstants.General, Nothing, "k1"))
        msgs.Add("zwei", OSMessage.MessageImportanceConstants.General, Nothing, "k2")
        msgs(0).Ignore = True

        Using notifier As New OSNotifier
            Dim shown As New List(Of String)
            AddHandler notifier.MessageChange, Sub(m) shown.Add(m.Text)
            notifier.DisplayMessages(msgs)
            Assert.Equal({"zwei"}, shown)
        End Using
    End Sub

End Class
