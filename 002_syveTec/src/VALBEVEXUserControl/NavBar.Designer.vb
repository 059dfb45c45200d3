Namespace VALBEVEXUserControl

    Partial Class NavBar
        Inherits System.Windows.Forms.UserControl

        'UserControl overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer. 
        'Do not modify it using the code editor.
        Friend WithEvents lblCaption As System.Windows.Forms.Label
        Friend WithEvents gotoFirst As HoverGradientButton
        Friend WithEvents gotoPrev As HoverGradientButton
        Friend WithEvents gotoEnd As HoverGradientButton
        Friend WithEvents gotoNext As HoverGradientButton
        Friend WithEvents GradientPanelXP1 As GradientPanelXP
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.lblCaption = New System.Windows.Forms.Label
            Me.gotoFirst = New HoverGradientButton
            Me.gotoPrev = New HoverGradientButton
            Me.gotoEnd = New HoverGradientButton
            Me.gotoNext = New HoverGradientButton
            Me.GradientPanelXP1 = New GradientPanelXP
            Me.GradientPanelXP1.SuspendLayout()
            Me.SuspendLayout()
            '
            'lblCaption
            '
            Me.lblCaption.BackColor = System.Drawing.Color.Transparent
            Me.lblCaption.Dock = System.Windows.Forms.DockStyle.Fill
            Me.lblCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblCaption.Location = New System.Drawing.Point(0, 0)
            Me.lblCaption.Name = "lblCaption"
            Me.lblCaption.Size = New System.Drawing.Size(422, 38)
            Me.lblCaption.TabIndex = 9
            Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            '
            'gotoFirst
            '
            Me.gotoFirst.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
            Me.gotoFirst.Dock = System.Windows.Forms.DockStyle.Left
            Me.gotoFirst.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.gotoFirst.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
            Me.gotoFirst.Location = New System.Drawing.Point(0, 0)
            Me.gotoFirst.Name = "gotoFirst"
            Me.gotoFirst.Size = New System.Drawing.Size(32, 40)
            Me.gotoFirst.TabIndex = 10
            Me.gotoFirst.TabStop = True
            Me.gotoFirst.Text = "«"
            Me.gotoFirst.ToolTipActive = True
            Me.gotoFirst.ToolTipText = "ruft den allerersten Datensatz auf"
            '
            'gotoPrev
            '
            Me.gotoPrev.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
            Me.gotoPrev.Dock = System.Windows.Forms.DockStyle.Left
            Me.gotoPrev.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.gotoPrev.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
            Me.gotoPrev.Location = New System.Drawing.Point(32, 0)
            Me.gotoPrev.Name = "gotoPrev"
            Me.gotoPrev.Size = New System.Drawing.Size(32, 40)
            Me.gotoPrev.TabIndex = 11
            Me.gotoPrev.TabStop = True
            Me.gotoPrev.Text = "‹"
            Me.gotoPrev.ToolTipActive = True
            Me.gotoPrev.ToolTipText = "ruft den vorherigen Datensatz auf"
            '
            'gotoEnd
            '
            Me.gotoEnd.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
            Me.gotoEnd.Dock = System.Windows.Forms.DockStyle.Right
            Me.gotoEnd.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.gotoEnd.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
            Me.gotoEnd.Location = New System.Drawing.Point(520, 0)
            Me.gotoEnd.Name = "gotoEnd"
            Me.gotoEnd.Size = New System.Drawing.Size(32, 40)
            Me.gotoEnd.TabIndex = 13
            Me.gotoEnd.TabStop = True
            Me.gotoEnd.Text = "»"
            Me.gotoEnd.ToolTipActive = True
            Me.gotoEnd.ToolTipText = "ruften den letzten Datensatz auf"
            '
            'gotoNext
            '
            Me.gotoNext.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
            Me.gotoNext.Dock = System.Windows.Forms.DockStyle.Right
            Me.gotoNext.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.gotoNext.ForeColor = System.Drawing.SystemColors.ControlText
            Me.gotoNext.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
            Me.gotoNext.Location = New System.Drawing.Point(488, 0)
            Me.gotoNext.Name = "gotoNext"
            Me.gotoNext.Size = New System.Drawing.Size(32, 40)
            Me.gotoNext.TabIndex = 12
            Me.gotoNext.TabStop = True
            Me.gotoNext.Text = "›"
            Me.gotoNext.ToolTipActive = True
            Me.gotoNext.ToolTipText = "ruft den nächsten Datensatz auf"
            '
            'GradientPanelXP1
            '
            Me.GradientPanelXP1.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
            Me.GradientPanelXP1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(226, Byte), Integer))
            Me.GradientPanelXP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.GradientPanelXP1.Controls.Add(Me.lblCaption)
            Me.GradientPanelXP1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.GradientPanelXP1.Gradient = System.Drawing.Drawing2D.LinearGradientMode.Vertical
            Me.GradientPanelXP1.Location = New System.Drawing.Point(64, 0)
            Me.GradientPanelXP1.Name = "GradientPanelXP1"
            Me.GradientPanelXP1.Size = New System.Drawing.Size(424, 40)
            Me.GradientPanelXP1.TabIndex = 14
            '
            'NavBar
            '
            Me.Controls.Add(Me.GradientPanelXP1)
            Me.Controls.Add(Me.gotoNext)
            Me.Controls.Add(Me.gotoEnd)
            Me.Controls.Add(Me.gotoPrev)
            Me.Controls.Add(Me.gotoFirst)
            Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Name = "NavBar"
            Me.Size = New System.Drawing.Size(552, 40)
            Me.GradientPanelXP1.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace
