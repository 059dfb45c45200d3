Partial Class OSNotifier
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

    Friend WithEvents tmrControl As System.Windows.Forms.Timer
    Friend WithEvents pnlTextArea As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tmrControl = New System.Windows.Forms.Timer(Me.components)
        Me.pnlTextArea = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'pnlTextArea
        '
        Me.pnlTextArea.Location = New System.Drawing.Point(21, 4)
        Me.pnlTextArea.Name = "pnlTextArea"
        Me.pnlTextArea.Size = New System.Drawing.Size(182, 24)
        Me.pnlTextArea.TabIndex = 0
        '
        'OSNotifier
        '
        Me.Controls.Add(Me.pnlTextArea)
        Me.Name = "OSNotifier"
        Me.Size = New System.Drawing.Size(208, 29)
        Me.ResumeLayout(False)

    End Sub

End Class
