''' <summary>
''' A RichTextBox whose Text setter changes behaviour with TextTyp: in Header mode the text is
''' stored as given and then recoloured, and in Body mode it is first cut so that it starts at the
''' first blank line. ColorText selects the whole text, resets it to black regular, then makes known
''' header names bold dark blue and spam markers bold red, and finally collapses the selection to
''' the start. The getter always returns the stored text unchanged.
''' </summary>
Public Class ucRichTextBox
    Inherits RichTextBox

    ''' <summary>
    ''' Header is the default, so Text applies header colouring until TextTyp is changed.
    ''' </summary>
    Private m_TextTyp As myEnums.iTextTyp = myEnums.iTextTyp.Header


    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        ' ** Die Einfügung ist für Windows.Forms Klassenkompositions-Designer erforderlich...
        Container.Add(Me)
    End Sub

    Sub New()
        '
        ' ** Die Einfügung ist für Windows.Forms Klassenkompositions-Designer erforderlich.
        '
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' ** Erforderlich vom Windows.Forms Klassenkompositions-Designer
    Private components As System.ComponentModel.IContainer

    ' Notiz: Die folgende Prozedur ist für den Windows.Forms Klassenkompositions-Designer erforderlich
    ' Modifikation erfolgt mittels Windows.Forms Klassenkompositions-Designer.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()

    End Sub

    Public Property TextTyp As myEnums.iTextTyp
        Get
            Return m_TextTyp
        End Get
        Set(ByVal value As myEnums.iTextTyp)
            m_TextTyp = value
        End Set
    End Property

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            ' A TextTyp other than Header or Body leaves the stored text unchanged, and TextTyp
            ' must be set before Text for the right mode to apply.
            Select Case m_TextTyp
                Case myEnums.iTextTyp.Header
                    MyBase.Text = Value
                    ColorText()
                Case myEnums.iTextTyp.Body
                    MyBase.Text = cropText(Value)
                    decodeBody()
            End Select
        End Set
    End Property


    Private Function cropText(ByVal sText As String) As String
        'only for using in the texen from body
        If sText Is Nothing Then
            Return "Fehler beim Abrufen des Mailinhaltes, bitte versuchen Sie es erneut. Danke."
        End If

        Dim StartTextIndex As Integer

        Dim newText As String = sText

        'erste Leerzeile finden
        StartTextIndex = sText.IndexOf(Environment.NewLine & Environment.NewLine)
        ' The search finds the first blank line. For "A: b" & vbCrLf & vbCrLf & "Hi" it returns
        ' index 4, and the result keeps the blank line, so it begins with the two line breaks
        ' before "Hi". A text with no blank line (-1), or one that begins with a blank line (0),
        ' is returned whole.
        If StartTextIndex > 0 Then
            newText = sText.Substring(StartTextIndex)
        End If

        Return newText
    End Function

    Private Sub decodeBody()
    End Sub

    Private Sub ColorText()
        'only for using in the texen from header
        If MyBase.Text.Equals(String.Empty) Then
            Exit Sub
        End If

        ' Hides the selection highlight while the passes below select and restyle parts of the
        ' text.
        MyBase.HideSelection = True
        MyBase.SelectAll()
        MyBase.SelectionColor = Color.Black

        SelectionFont = New Font(Font.FontFamily, Font.Size, FontStyle.Regular)

        Dim MyRegex As System.Text.RegularExpressions.Regex
        Dim MyMatch As System.Text.RegularExpressions.Match
        Dim i As String

        'Color some text.
        Dim sOptions() As String = {"Date", "Delivery-Date", "Return-Path", "Reply-To", "From", "To", "Subject", "Organization", "Envelope-To", "Message-ID", "Content-Type", "Error-To"}
        Dim sSpam() As String = {"^X-SpamScore: (\d{1,}.*\d*)$", "^X-RBL-Warning: ", "X-Spam-Status", "X-Spam-Level", "X-Spam-Report"}

        For Each i In sOptions
            ' Multiline makes ^ match at every line start, so only a header name followed by ": "
            ' at the start of a line counts; Match finds only its first occurrence.
            MyRegex = New System.Text.RegularExpressions.Regex("^" & i & ": ", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.ExplicitCapture)
            MyMatch = MyRegex.Match(MyBase.Text)
            If MyMatch.Success Then
                MyBase.Select(MyMatch.Index, MyMatch.Length)
                MyBase.SelectionColor = Color.DarkBlue
                SelectionFont = New Font(Font.FontFamily, Font.Size, FontStyle.Bold)
            End If
        Next

        For Each i In sSpam
            ' This pass runs after the header pass, so red overrides blue where both match; only
            ' the first two patterns are anchored to a line start.
            MyRegex = New System.Text.RegularExpressions.Regex(i, System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.ExplicitCapture)
            MyMatch = MyRegex.Match(MyBase.Text)
            If MyMatch.Success Then
                MyBase.Select(MyMatch.Index, MyMatch.Length)
                MyBase.SelectionColor = Color.Red
                SelectionFont = New Font(Font.FontFamily, Font.Size, FontStyle.Bold)
            End If
        Next

        ' Collapsing the selection to position 0 before ScrollToCaret leaves the view at the top
        ' of the text.
        MyBase.Select(0, 0)
        MyBase.HideSelection = False

        MyBase.ScrollToCaret()
    End Sub
End Class
