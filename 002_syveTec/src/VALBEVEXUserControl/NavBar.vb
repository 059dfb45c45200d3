Option Explicit On 
Option Strict On

Namespace VALBEVEXUserControl

    ''' <summary>
    ''' ParentControlDesigner lets controls be dropped onto the NavBar at design time.
    ''' </summary>
    <System.ComponentModel.Designer("System.Windows.Forms.Design.ParentControlDesigner, System.Design", GetType(System.ComponentModel.Design.IDesigner))> _
    Public Class NavBar

        ''' <summary>
        ''' Raised at the end of every UpdateUI call, even when nothing visible changed.
        ''' </summary>
        Public Event UIUpdateNotification As EventHandler

        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

#Region "EOLNAVBAR"

        ''' <summary>
        ''' Being WithEvents, assigning a new manager unhooks the handlers from the old one and
        ''' hooks them to the new one.
        ''' </summary>
        Private WithEvents currManager As CurrencyManager
        Public Property BindingManager() As CurrencyManager
            Get
                Return currManager
            End Get
            Set(ByVal Value As CurrencyManager)
                currManager = Value
                ' Nothing is allowed here and leaves all buttons disabled.
                UpdateUI()
            End Set
        End Property

        ' Public Property AutoText() - Purpose: Get or set AutoText property.
        '                               Parameters: Boolean value
        Private m_AutoText As Boolean = False

        <System.ComponentModel.Category("Behavior")> _
        Public Property AutoText() As Boolean
            Get
                Return m_AutoText
            End Get
            Set(ByVal Value As Boolean)
                ' Setting the same value does nothing, so the caption is not cleared or reset
                ' without need.
                If Value <> m_AutoText Then
                    m_AutoText = Value
                    If Value Then
                        ' Only clears the caption; the "Eintrag X von Y" text appears on the next
                        ' UpdateUI call, which runs when the position, current item or list
                        ' changes, or when BindingManager is set.
                        Me.lblCaption.Text = ""
                    Else
                        ' Restores the caption stored by Text, which keeps its value even while
                        ' AutoText is on.
                        Me.lblCaption.Text = m_CaptionText
                    End If
                End If
            End Set
        End Property

        <System.ComponentModel.Category("Appearance")> _
        Public Overloads Property BorderStyle() As System.Windows.Forms.BorderStyle
            Get
                Return lblCaption.BorderStyle
            End Get
            Set(ByVal Value As System.Windows.Forms.BorderStyle)
                lblCaption.BorderStyle = Value
            End Set
        End Property

        ' Public Overrides Property Text() - Redirects lblCaptions text property
        '                                    or stores it, depending on the autotext-flag
        Private m_CaptionText As String = ""

        <System.ComponentModel.Browsable(True)> _
        Public Overrides Property Text() As String
            Get
                Return m_CaptionText
            End Get
            Set(ByVal Value As String)
                ' Always stored, but shown only when AutoText is off.
                m_CaptionText = Value
                If Not m_AutoText Then
                    lblCaption.Text = Value
                End If
            End Set
        End Property


        Private Sub currManager_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles currManager.CurrentChanged
            UpdateUI()
        End Sub

        Private Sub currManager_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles currManager.PositionChanged
            UpdateUI()
        End Sub


        Private Sub UpdateUI()
            ' UpdateUI Moves the update logic of the control to a function
            ' to make it easier to maintain. This method is called by the CurrentChanged
            ' and PositionChanged event handlers.

            ' Make sure that a Binding Manager has been set.
            Dim intCurrent, intCount As Integer
            If currManager Is Nothing Then
                ' With no manager, intCurrent stays 0 and every button is disabled.
                intCount = 0
            Else
                ' Position is zero-based while the caption is one-based. For example, Position 0
                ' with Count 5 shows "Eintrag 1 von 5" and disables gotoFirst and gotoPrev.
                intCurrent = currManager.Position + 1
                intCount = currManager.Count
            End If

            ' See if there are 0 items being managed by the BindingManagerBase.
            If intCount = 0 Then

                ' Disable all the buttons and change the text to indicate the
                ' BindingManagerBase is not pointing at any items.
                Me.gotoEnd.Enabled = False
                Me.gotoNext.Enabled = False
                Me.gotoFirst.Enabled = False
                Me.gotoPrev.Enabled = False
                If m_AutoText Then
                    Me.lblCaption.Text = "keine Einträge"
                End If
            Else
                ' See if the BindingManagerBase is pointing to the first, last or
                ' somewhere in the record set. Enable/disable the appropriate
                ' buttons.
                If intCurrent >= intCount Then
                    Me.gotoEnd.Enabled = False
                    Me.gotoNext.Enabled = False
                Else
                    Me.gotoEnd.Enabled = True
                    Me.gotoNext.Enabled = True
                End If
                ' With a single record, intCurrent = 1 and intCount = 1, so this test and the one
                ' above disable all four buttons.
                If intCurrent <= 1 Then
                    Me.gotoFirst.Enabled = False
                    Me.gotoPrev.Enabled = False
                Else
                    Me.gotoFirst.Enabled = True
                    Me.gotoPrev.Enabled = True
                End If
                ' Change the text of the label to indicate the currentRow position
                ' and the total number of rows.
                If m_AutoText Then
                    Me.lblCaption.Text = String.Format("Eintrag {0} von {1}", intCurrent, intCount)
                End If
            End If

            'here is our UIUpdateNotification-Event
            RaiseEvent UIUpdateNotification(Me, New EventArgs)

        End Sub
        Private Sub button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles gotoEnd.Click, gotoFirst.Click, gotoNext.Click, gotoPrev.Click

            ' This event handler enables the navigation to occur.

            ' Make sure the currencyManager has been set.


            If currManager Is Nothing OrElse currManager.Count = 0 Then
                Return
            End If

            ' determine which button was clicked.  The sender will be the button.
            ' Cast the sender object to a Button
            If TypeOf sender Is HoverGradientButton Then
                Dim btnClicked As HoverGradientButton = CType(sender, HoverGradientButton)
                ' Identify the current position from the data-source
                Dim intCurrent As Integer = currManager.Position

                ' compare the btnClicked object with each of the buttons.
                ' When the matching button is found, move the position
                ' appropriately.
                Select Case btnClicked.Name
                    Case "gotoEnd"
                        ' Move the last row of the data-source
                        intCurrent = currManager.Count - 1
                    Case "gotoFirst"
                        ' Move the first row
                        intCurrent = 0
                    Case "gotoNext"
                        ' Move the next row
                        intCurrent = currManager.Position + 1
                    Case "gotoPrev"
                        ' Move the previous row
                        intCurrent = currManager.Position - 1
                    Case Else
                        ' Do nothing since we don't know which button was clicked.
                End Select

                ' If on the first record, don't allow the position to be negative.
                If intCurrent < 0 Then
                    intCurrent = 0
                End If
                ' Never allow the position to be more than the maximum number
                ' of rows.
                If intCurrent >= currManager.Count Then
                    intCurrent = currManager.Count
                End If
                ' If the current selected row is not already selected, then move to
                ' it. The current edit is ended first, so a change in the position
                ' will not cause the data to be validated against the last selected row
                ' since the last selected row and the new position my be the same row.
                If intCurrent <> currManager.Position Then
                    ' Commits any pending edit on the row being left before the move, so the edit
                    ' is written to that row and not carried over to the new one.
                    currManager.EndCurrentEdit()
                    currManager.Position = intCurrent
                End If

            End If
        End Sub

        ''' <summary>
        ''' Adding or removing items changes Count, so the buttons and caption must be recomputed.
        ''' </summary>
        Private Sub currManager_ItemChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemChangedEventArgs) Handles currManager.ItemChanged
            UpdateUI()
        End Sub

#End Region

#Region "Background-Rendering of NavBar and its containees"
        ''' <summary>
        ''' These start equal to the colours set on GradientPanelXP1 in the designer.
        ''' </summary>
        Private mBackColor1 As Color = System.Drawing.Color.FromArgb(221, 236, 254)
        Private mBackColor2 As Color = System.Drawing.Color.FromArgb(129, 169, 226)
        Private mGradient As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Vertical

        <System.ComponentModel.Browsable(True), System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), "221, 236, 254")> _
        Public Property BackColor1() As Color
            Get
                Return mBackColor1
            End Get
            Set(ByVal Value As Color)
                mBackColor1 = Value
                ' The repaint runs OnPaint, which pushes the new colours to the child controls.
                Me.Invalidate()
            End Set
        End Property

        <System.ComponentModel.Browsable(True), System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), "129, 169, 226")> _
        Public Property BackColor2() As Color
            Get
                Return mBackColor2
            End Get
            Set(ByVal Value As Color)
                mBackColor2 = Value
                Me.Invalidate()
            End Set
        End Property

        <System.ComponentModel.Browsable(True), System.ComponentModel.DefaultValue(GetType(Drawing2D.LinearGradientMode), "Vertical")> _
        Public Property Gradient() As Drawing2D.LinearGradientMode
            Get
                Return mGradient
            End Get
            Set(ByVal Value As Drawing2D.LinearGradientMode)
                mGradient = Value
                Me.Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            'now pass our color and gradient info to our buttons
            'as well as the panels
            Dim ctl As Control
            ' Only direct children are updated; lblCaption sits inside GradientPanelXP1 and is not
            ' reached.
            For Each ctl In Me.Controls
                If TypeOf ctl Is GradientPanelXP Then
                    Dim newCtl As GradientPanelXP = CType(ctl, GradientPanelXP)
                    With newCtl
                        .BackColor1 = Me.mBackColor1
                        .BackColor2 = Me.mBackColor2
                        .Gradient = Me.mGradient
                    End With

                ElseIf TypeOf ctl Is HoverGradientButton Then
                    Dim newCtl As HoverGradientButton = CType(ctl, HoverGradientButton)
                    With newCtl
                        .BackColor1 = Me.mBackColor1
                        .BackColor2 = Me.mBackColor2
                        .GradientMode = Me.mGradient
                    End With

                ElseIf TypeOf ctl Is HoverButtonBand Then
                    Dim newCtl As HoverButtonBand = CType(ctl, HoverButtonBand)
                    With newCtl
                        .BackColor1 = Me.mBackColor1
                        .BackColor2 = Me.mBackColor2
                        .GradientMode = Me.mGradient
                    End With
                End If
            Next

            'invokes the base class onPaint to raise the paint event
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnResize(ByVal eventargs As System.EventArgs)
            'invokes the base class onResize to raise the resize event
            MyBase.OnResize(eventargs)
            ' Forces a repaint of the whole surface instead of only the newly exposed area, so the
            ' gradient is redrawn for the new size.
            Me.Invalidate()
        End Sub

#End Region

    End Class

End Namespace
