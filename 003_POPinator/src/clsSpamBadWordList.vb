' Holds the spam word rules and scores text against them. Each clsBadWord turns its literal text
' into a loose regular expression that still matches when a single character sits after each
' letter, and returns the spam value for its priority on a hit. colBadWordList is the typed
' collection of these rules. It loads from and saves to an XML file next to the program. When
' loading leaves it empty, it falls back to a built-in list of subject words, blocked senders and
' white-list entries.
Imports syveTec
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports MainLibrary

''' <summary>
''' enthält die einzelnen Badwords
''' </summary>
Public Class clsBadWord

    Dim m_Words As String
    ''' <summary>
    ''' Unless set otherwise, a new rule is active, has medium priority and is searched in the
    ''' subject.
    ''' </summary>
    Dim m_active As Boolean = True
    Dim m_Priority As myEnums.SpamPriority = myEnums.SpamPriority.Mittel
    Dim m_SearchPath As myEnums.SpamPath = myEnums.SpamPath.spSubject

    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to rebuild the rules from the file;
    ''' the property setters then fill in the fields.
    ''' </summary>
    Sub New()
        ' keine Initialisierung nötig
    End Sub
    ''' <summary>
    ''' Prio defaults to Mittel, so default-list entries that give no priority become medium rules.
    ''' </summary>
    Sub New(ByVal Wort As String, ByVal Path As myEnums.SpamPath, Optional ByVal Prio As myEnums.SpamPriority = myEnums.SpamPriority.Mittel)
        Me.Text = Wort
        Me.SearchPath = Path
        Me.Priority = Prio
    End Sub

    Public Property Text() As String
        Get
            Return m_Words
        End Get
        Set(ByVal Value As String)
            m_Words = Value
        End Set
    End Property
    Public Property Active() As Boolean
        Get
            Return m_active
        End Get
        Set(ByVal Value As Boolean)
            m_active = Value
        End Set
    End Property
    Public Property Priority() As myEnums.SpamPriority
        Get
            Return m_Priority
        End Get
        Set(ByVal Value As myEnums.SpamPriority)
            m_Priority = Value
        End Set
    End Property

    Public Property SearchPath() As myEnums.SpamPath
        Get
            Return m_SearchPath
        End Get
        Set(ByVal Value As myEnums.SpamPath)
            m_SearchPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Liefert Score für den übergebenen Text zurück
    ''' </summary>
    ''' <param name="txt"></param>
    ''' <returns>Score</returns>
    Function GetScore4Text(ByVal txt As String) As Single
        Try
            Dim phr As String = GetPhrase()
            ' The phrase comes from GetPhrase, so special characters in the word are matched
            ' literally. IgnoreCase lets "XXX" hit the rule "xxx".
            Dim rx As New Regex(phr, RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            Dim treffer As Match = rx.Match(txt)
            If treffer.Success Then
                Return GetSpamValue(m_Priority)
            End If
        Catch ex As Exception
            ' Any exception here turns the rule off, and the method then returns 0 as if nothing
            ' matched. One example is a rule whose Text is Nothing, which makes GetPhrase throw.
            Me.Active = False
        End Try
        Return 0.0
    End Function

    Function GetDescription() As String
        ' Only sender rules get the blocked-sender wording. Subject rules, white-list rules and
        ' any other path get the text form, which starts with a space.
        Select Case SearchPath
            Case myEnums.SpamPath.spFrom
                Return "gesperrter Absender: '" & m_Words & "'"
            Case Else
                Return " enthält den Text '" & m_Words & "'"
        End Select
    End Function

    ''' <summary>
    ''' Starts with ".*" and follows each character, escaped when needed, by ".?", so up to one
    ''' extra character may follow each letter. Example: "sex" becomes ".*s.?e.?x.?", which also
    ''' matches "s-e-x". An empty Text gives ".*", which matches any text.
    ''' </summary>
    Function GetPhrase() As String
        Dim I As Integer
        Dim Ret As String = ".*"
        For I = 0 To Me.Text.Length - 1
            Ret &= IsMetazeichen(Me.Text.Chars(I)) & Me.Text.Chars(I) & ".?"
        Next
        Return Ret
    End Function

    ''' <summary>
    ''' Returns a backslash for each of the fifteen characters tested below and an empty string for
    ''' all others. GetPhrase puts the result in front of the character, so "[" ends up as "\[".
    ''' </summary>
    Private Function IsMetazeichen(ByVal Chars As String) As String
        If Chars.Equals("*") Then
            Return "\"
        End If
        If Chars.Equals("+") Then ' klappt
            Return "\"
        End If
        If Chars.Equals("?") Then
            Return "\"
        End If
        If Chars.Equals(".") Then
            Return "\"
        End If
        If Chars.Equals("(") Then
            Return "\"
        End If
        If Chars.Equals(")") Then
            Return "\"
        End If
        If Chars.Equals("[") Then
            Return "\"
        End If
        If Chars.Equals("]") Then
            Return "\"
        End If
        If Chars.Equals("{") Then
            Return "\"
        End If
        If Chars.Equals("}") Then
            Return "\"
        End If
        If Chars.Equals("\") Then
            Return "\"
        End If
        If Chars.Equals("/") Then
            Return "\"
        End If
        If Chars.Equals("|") Then
            Return "\"
        End If
        If Chars.Equals("^") Then
            Return "\"
        End If
        If Chars.Equals("$") Then
            Return "\"
        End If
        Return ""
    End Function


End Class
''' <summary>
''' Enthält die Liste aller Badwords
''' </summary>
<Serializable()> _
Public Class colBadWordList
    Inherits System.Collections.CollectionBase
    Public IsChanged As Boolean

    Sub New()
    End Sub

    Sub New(ByVal value As colBadWordList)
        Me.AddRange(value)
    End Sub

    Sub New(ByVal value As clsBadWord())
        Me.AddRange(value)
    End Sub

    ''' <summary>
    ''' The argument's value is not read; this overload always loads from the file.
    ''' </summary>
    Sub New(ByVal LoadFromXML As Boolean)
        Me.LoadXML()
    End Sub

    Public Function Add(ByVal value As clsBadWord) As Integer
        ' XmlSerializer uses this typed Add and the typed indexer, so entries are read and written
        ' as clsBadWord.
        Return (MyBase.List.Add(value))
    End Function

    Public Sub AddRange(ByVal value As clsBadWord())
        Dim i As Integer
        For i = 0 To (value.Length - 1)
            Me.Add(value(i))
        Next i
    End Sub

    Public Sub AddRange(ByVal value As colBadWordList)
        Dim i As Integer
        For i = 0 To (value.Count - 1)
            Me.Add(value(i))
        Next i
    End Sub

    Default Public Property Item(ByVal index As Integer) As clsBadWord
        Get
            Return (CType(MyBase.List.Item(index), clsBadWord))
        End Get
        Set(ByVal Value As clsBadWord)
            MyBase.List.Item(index) = Value
        End Set
    End Property

    Public Function Contains(ByVal value As clsBadWord) As Boolean
        Return (MyBase.List.Contains(value))
    End Function
    Public Function Contains(ByVal value As String, ByVal SearchPath As myEnums.SpamPath) As Boolean
        Dim Word As clsBadWord
        ' Text is compared case-sensitively, and both text and path must agree, so "Sex" and "sex"
        ' on the subject count as different entries.
        For Each Word In MyBase.List
            ' A rule without text gets an empty string in place, so the Equals call below cannot
            ' fail on it.
            If Word.Text Is Nothing Then Word.Text = String.Empty
            If Word.Text.Equals(value) And Word.SearchPath = SearchPath Then Return True
        Next
        Return False
    End Function
    Public Function IndexOf(ByVal value As clsBadWord) As Integer
        Return (MyBase.List.IndexOf(value))
    End Function

    Public Sub CopyTo(ByVal array As clsBadWord(), ByVal index As Integer)
        MyBase.List.CopyTo(array, index)
    End Sub

    Public Sub Insert(ByVal index As Integer, ByVal value As clsBadWord)
        MyBase.List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As clsBadWord)
        MyBase.List.Remove(value)
    End Sub

    ''' <summary>
    ''' Appends to the current contents. File errors are swallowed; a file whose content cannot be
    ''' read is first kept as a copy with ".bak" added to its name, as a save overwrites it.
    ''' </summary>
    Private Sub LoadXML()
        Try
            ' Deserialize builds a separate list, and its entries are appended to whatever this
            ' instance already holds.
            If File.Exists(XMLFileName) Then
                Using readerU As StreamReader = New StreamReader(XMLFileName)
                    Dim serU As XmlSerializer = New XmlSerializer(Me.GetType())
                    Me.AddRange(CType(serU.Deserialize(readerU), colBadWordList))
                End Using
            End If
        Catch ex As InvalidOperationException
            File.Copy(XMLFileName, XMLFileName & ".bak", True)
        Catch ex As Exception
        End Try

        ' An empty result gets the complete default list for all paths. This happens after a
        ' missing file, a failed read or a file with no rules.
        If MyBase.List.Count = 0 Then
            Me.AddRange(DefaultBadWordList())
        End If
    End Sub

    Public Sub SaveXML()
        Dim writerU As New Xml.Serialization.XmlSerializer(Me.GetType())
        ' StreamWriter replaces any existing file, so the saved file holds exactly the current
        ' entries.
        Dim fStream0 As New StreamWriter(XMLFileName)
        writerU.Serialize(fStream0, Me)
        fStream0.Close()
    End Sub


    Function XMLFileName() As String
        ' Path.Combine returns the setting unchanged when it is an absolute path; a plain file
        ' name is placed in the program's start folder.
        Return Path.Combine(Application.StartupPath, AppSettings.GetString("BadWordListe", "BadWords.xml"))
    End Function

    ''' <summary>
    ''' Builds a new list and leaves this instance untouched. spAll returns all three groups; any
    ''' other path returns only its own group.
    ''' </summary>
    Public Function DefaultBadWordList(Optional ByVal Typ As myEnums.SpamPath = myEnums.SpamPath.spAll) As colBadWordList
        Dim mmm As New colBadWordList()
        With mmm
            .Clear()
            ' Or combines two Boolean comparisons here, so either test selects the subject words.
            If Typ = myEnums.SpamPath.spSubject Or Typ = myEnums.SpamPath.spAll Then
                .Add(New clsBadWord("adult", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("bigger", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("cum", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Hoch))
                .Add(New clsBadWord("cumshot", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Hoch))
                .Add(New clsBadWord("cocks", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Hoch))
                .Add(New clsBadWord("drugstore", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("enlarge", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Hoch))
                .Add(New clsBadWord("ejaculat", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Hoch))
                .Add(New clsBadWord("fuck", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("guaranteed", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("hardcore", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Hoch))
                .Add(New clsBadWord("insurance", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("investment", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("impotence", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Hoch))
                .Add(New clsBadWord("loans", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("lolita", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("low price", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("lowest prices", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("medications", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("mortgage", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("penis", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                ' Entries without a third argument rely on the constructor's default priority,
                ' Mittel.
                .Add(New clsBadWord("pennies", myEnums.SpamPath.spSubject))
                .Add(New clsBadWord("pharmacy", myEnums.SpamPath.spSubject, myEnums.SpamPriority.Mittel))
                .Add(New clsBadWord("porno", myEnums.SpamPath.spSubject))
                .Add(New clsBadWord("prices", myEnums.SpamPath.spSubject))
                .Add(New clsBadWord("refinancing", myEnums.SpamPath.spSubject))
                .Add(New clsBadWord("sex", myEnums.SpamPath.spSubject))
                .Add(New clsBadWord("teen", myEnums.SpamPath.spSubject))
                .Add(New clsBadWord("unbelievable", myEnums.SpamPath.spSubject))
                .Add(New clsBadWord("underground", myEnums.SpamPath.spSubject))
                .Add(New clsBadWord("xxx", myEnums.SpamPath.spSubject))
                ' GetPhrase escapes the brackets, so this rule looks for the literal text
                ' "[SPAM]", allowing one character after each of its characters.
                .Add(New clsBadWord("[SPAM]", myEnums.SpamPath.spSubject))
            End If

            If Typ = myEnums.SpamPath.spFrom Or Typ = myEnums.SpamPath.spAll Then
                .Add(New clsBadWord("@sex", myEnums.SpamPath.spFrom))
                .Add(New clsBadWord("@hotgirl.com", myEnums.SpamPath.spFrom))
            End If

            ' White-list entries share the list with the spam rules and are told apart only by
            ' their SearchPath.
            If Typ = myEnums.SpamPath.WhiteList Or Typ = myEnums.SpamPath.spAll Then
                .Add(New clsBadWord("@trusted-sender.example", myEnums.SpamPath.WhiteList))
                .Add(New clsBadWord("@partner-mail.example", myEnums.SpamPath.WhiteList))
            End If

        End With
        Return mmm
    End Function
End Class
