<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormLicense
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents XPander1 As XPander
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FormLicense))
        Me.lblTitel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.XPander1 = New XPander
        Me.txtVersion = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.cmdLizenz = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdInternet = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdEMail = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.XPander1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        Me.lblTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblTitel.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.Location = New System.Drawing.Point(56, 7)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(478, 48)
        Me.lblTitel.TabIndex = 0
        Me.lblTitel.Text = "Label1"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(524, 58)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Dieses Programm erhalten Sie in der Sharewareversion zum kostenlosen Test. Wenn I" & _
            "hnen das Programm zusagt, wenn Sie es länger als 30 Tage nutzen möchten, sollten" & _
            " Sie sich überwinden und sich registrieren lassen. Geben Sie hier den Lizenzschl" & _
            "üssel ein, welchen Sie nach erfolgter Registrierung erhalten."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XPander1
        '
        Me.XPander1.Animated = False
        Me.XPander1.AnimationTime = 100
        Me.XPander1.BackColor = System.Drawing.Color.Transparent
        Me.XPander1.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander1.CanToggle = False
        Me.XPander1.CaptionFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XPander1.CaptionLeftColor = System.Drawing.Color.WhiteSmoke
        Me.XPander1.CaptionStyle = XPander.CaptionStyleEnum.Normal
        Me.XPander1.CaptionText = "Lizensierungsdaten Eingabe"
        Me.XPander1.ChevronStyle = XPander.ChevronStyleEnum.None
        Me.XPander1.CollapsedHighlightImage = CType(resources.GetObject("XPander1.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander1.CollapsedImage = CType(resources.GetObject("XPander1.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander1.Controls.Add(Me.txtVersion)
        Me.XPander1.Controls.Add(Me.TextBox3)
        Me.XPander1.Controls.Add(Me.cmdLizenz)
        Me.XPander1.Controls.Add(Me.TextBox2)
        Me.XPander1.Controls.Add(Me.TextBox1)
        Me.XPander1.Controls.Add(Me.Label5)
        Me.XPander1.Controls.Add(Me.Label4)
        Me.XPander1.Controls.Add(Me.Label3)
        Me.XPander1.DockPadding.Top = 26
        Me.XPander1.DrawBorder = True
        Me.XPander1.ExpandedHighlightImage = CType(resources.GetObject("XPander1.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander1.ExpandedImage = CType(resources.GetObject("XPander1.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander1.Location = New System.Drawing.Point(12, 103)
        Me.XPander1.Name = "XPander1"
        Me.XPander1.PaneTopLeftColor = System.Drawing.Color.WhiteSmoke
        Me.XPander1.ShowTooltips = True
        Me.XPander1.Size = New System.Drawing.Size(524, 126)
        Me.XPander1.TabIndex = 3
        Me.XPander1.TooltipText = Nothing
        '
        'txtVersion
        '
        Me.txtVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVersion.Enabled = False
        Me.txtVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVersion.ForeColor = System.Drawing.Color.Brown
        Me.txtVersion.Location = New System.Drawing.Point(237, 85)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.ReadOnly = True
        Me.txtVersion.Size = New System.Drawing.Size(128, 21)
        Me.txtVersion.TabIndex = 13
        Me.txtVersion.Text = "Shareware"
        Me.txtVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVersion.WordWrap = False
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(168, 85)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(63, 21)
        Me.TextBox3.TabIndex = 11
        Me.TextBox3.Text = ""
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox3.WordWrap = False
        '
        'cmdLizenz
        '
        Me.cmdLizenz.BackColor = System.Drawing.Color.Transparent
        Me.cmdLizenz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdLizenz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLizenz.Location = New System.Drawing.Point(407, 88)
        Me.cmdLizenz.Name = "cmdLizenz"
        Me.cmdLizenz.Size = New System.Drawing.Size(103, 27)
        Me.cmdLizenz.TabIndex = 10
        Me.cmdLizenz.Text = "&Freischalten"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(168, 60)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(197, 21)
        Me.TextBox2.TabIndex = 9
        Me.TextBox2.Text = ""
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(168, 35)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(197, 21)
        Me.TextBox1.TabIndex = 8
        Me.TextBox1.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 18)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Anzahl der Lizenzen"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Lizenzschlüssel"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Lizenznehmer"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'cmdInternet
        '
        Me.cmdInternet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdInternet.Location = New System.Drawing.Point(433, 235)
        Me.cmdInternet.Name = "cmdInternet"
        Me.cmdInternet.Size = New System.Drawing.Size(103, 29)
        Me.cmdInternet.TabIndex = 11
        Me.cmdInternet.Tag = "0"
        Me.cmdInternet.Text = "&Internet"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(12, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(386, 34)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Wenn Sie sich registrieren lassen möchten, nutzen Sie bitte diesen Schalter um dir" & _
            "ekt mit der Lizensierungsstelle im Internet verbunden zun werden."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label6.Location = New System.Drawing.Point(12, 264)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(386, 34)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Brauchen Sie Informationen oder Hinweise zum Produkt wenden Sie sich bitte per E-M" & _
            "ail an uns."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdEMail
        '
        Me.cmdEMail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdEMail.Location = New System.Drawing.Point(433, 267)
        Me.cmdEMail.Name = "cmdEMail"
        Me.cmdEMail.Size = New System.Drawing.Size(103, 29)
        Me.cmdEMail.TabIndex = 14
        Me.cmdEMail.Tag = "1"
        Me.cmdEMail.Text = "&eMail"
        '
        'cmdExit
        '
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdExit.Location = New System.Drawing.Point(433, 301)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(103, 29)
        Me.cmdExit.TabIndex = 15
        Me.cmdExit.Text = "&Schließen"
        '
        'FormLicense
        '
        Me.AcceptButton = Me.cmdLizenz
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(549, 338)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdEMail)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdInternet)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.XPander1)
        Me.Controls.Add(Me.lblTitel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormLicense"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registrierungs Formular"
        Me.XPander1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents cmdInternet As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdEMail As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdLizenz As System.Windows.Forms.Button
    Friend WithEvents txtVersion As System.Windows.Forms.TextBox
End Class
