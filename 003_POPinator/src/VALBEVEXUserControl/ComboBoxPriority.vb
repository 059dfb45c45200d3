Namespace VALBEVEXUserControl
''' <summary>
''' Wraps a drop-down holding the three SpamPriority values and raises PrioritätChanged whenever the
''' selection changes.
''' </summary>
Public Class ComboBoxPriority

    Event PrioritätChanged(ByVal sender As Object, ByVal e As EventArgs)

    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        With ComboBox1
            ' DropDownList blocks free text, so the selection can only be one of the three added
            ' enum values.
            .DropDownStyle = ComboBoxStyle.DropDownList
            .MaxDropDownItems = 3
            .Items.Clear()
            .Items.Add(myEnums.SpamPriority.Hoch)
            .Items.Add(myEnums.SpamPriority.Mittel)
            .Items.Add(myEnums.SpamPriority.Niedrig)
            ' Setting the default already raises SelectedIndexChanged, and so PrioritätChanged,
            ' inside the constructor.
            .SelectedItem = myEnums.SpamPriority.Mittel
        End With
    End Sub

    Protected Overloads Overrides Sub OnResize(ByVal e As System.EventArgs)

        ' The control's height is locked to the combo box while its width follows the control.
        Me.Height = ComboBox1.Height
        ComboBox1.Width = Me.Width

    End Sub

    Public Property Priorität As myEnums.SpamPriority
        Get
            Return DirectCast(ComboBox1.SelectedItem, myEnums.SpamPriority)
        End Get
        Set(ByVal value As myEnums.SpamPriority)
            ComboBox1.SelectedItem = value
        End Set
    End Property

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        RaiseEvent PrioritätChanged(Me, e)
    End Sub

End Class
End Namespace
