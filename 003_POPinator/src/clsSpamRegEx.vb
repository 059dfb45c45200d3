' Holds the header rules used for spam scoring. A clsRegEx either carries a pattern that is
' matched as a regular expression against the text, or is marked intern with a function name for a
' built-in check, in which case no pattern is set. colRegExList is the typed collection of these
' rules. It loads from and saves to an XML file in the start folder, and it can produce an
' independent copy. When loading leaves it empty, it is refilled with eleven intern checks and
' nine header patterns.
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Xml.Serialization
Imports syveTec
Imports MainLibrary

Public Class clsRegEx

    Dim m_Pattern As String
    Dim m_Description As String
    Dim m_active As Boolean = True
    Dim m_Priority As myEnums.SpamPriority = myEnums.SpamPriority.Mittel
    ''' <summary>
    ''' These fields are Protected, so derived classes can reach them too. A rule that is not intern
    ''' keeps False and the name "RegEx".
    ''' </summary>
    Protected m_intern As Boolean = False
    Protected m_FuncName As String = "RegEx"


    ''' <summary>
    ''' XmlSerializer and Clone both create empty rules through this constructor and then fill them
    ''' through the properties.
    ''' </summary>
    Sub New()
        ' das ist dann ja auch ok.
    End Sub

    Sub new(ByVal Text As String, ByVal Description As String, ByVal Prio As myEnums.SpamPriority)
        Me.Pattern = Text
        Me.Description = Description
        Me.Priority = Prio
    End Sub

    ''' <summary>
    ''' Same as the three-argument form, with the priority fixed to Mittel.
    ''' </summary>
    Sub new(ByVal Text As String, ByVal Description As String)
        Me.Pattern = Text
        Me.Description = Description
        Me.Priority = myEnums.SpamPriority.Mittel
    End Sub
    ''' <summary>
    ''' Konstruktor für RegEx, die der Standart-Prüfung angehören
    ''' </summary>
    ''' <param name="Intern">Wenn Intern TRUE ist, gehört es zur Standart-Prüfung und muss einen Funktionsnamen haben!</param>
    Sub new(ByVal Intern As Boolean, ByVal Funcname As String, ByVal Description As String, ByVal Prio As myEnums.SpamPriority)
        ' This form sets no Pattern, so only FuncName identifies the check.
        Me.intern = Intern
        Me.FuncName = Funcname
        Me.Description = Description
        Me.Priority = Prio
    End Sub

    Public Property Active() As Boolean
        Get
            Return m_active
        End Get
        Set(ByVal Value As Boolean)
            m_active = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            m_Description = Value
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
    Public Property Pattern() As String
        Get
            Return m_Pattern
        End Get
        Set(ByVal Value As String)
            m_Pattern = Value
        End Set
    End Property


    Public Property intern() As Boolean
        Get
            Return m_intern
        End Get

        Set(ByVal Value As Boolean)
            m_intern = Value
        End Set
    End Property
    Public Property FuncName() As String
        Get
            Return m_FuncName
        End Get
        Set(ByVal Value As String)
            m_FuncName = Value
        End Set
    End Property

    ''' <summary>
    ''' Liefert Score für den übergebenen Text zurück
    ''' </summary>
    ''' <param name="txt"></param>
    ''' <returns>Score</returns>
    Function GetScore4Text(ByVal txt As String) As Single
        Try
            Dim phr As String = Pattern
            ' Pattern is used as written, unlike the word rules, so it must be valid
            ' regular-expression syntax. Multiline lets ^ and $ match at every line, and the
            ' default header patterns such as "^Reply-To:\s*$" depend on that to test one header
            ' line among many.
            Dim rx As New Regex(phr, RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            Dim treffer As Match = rx.Match(txt)
            If treffer.Success Then
                Return GetSpamValue(Me.Priority)
            End If
        Catch ex As Exception
            ' An invalid pattern makes Regex throw, and so does a Nothing Pattern as on intern
            ' rules; in both cases the rule is switched off and scores 0.
            Me.Active = False
        End Try
        Return 0.0
    End Function

End Class

''' <summary>
''' Enthält die Liste aller Header-Regeln
''' </summary>
<Serializable()> _
Public Class colRegExList
    Inherits System.Collections.CollectionBase
    Implements IDisposable

    Sub New()
    End Sub

    Sub New(ByVal value As colRegExList)
        Me.AddRange(value)
    End Sub

    Sub New(ByVal value As clsRegEx())
        Me.AddRange(value)
    End Sub

    Sub New(ByVal LoadFromXML As Boolean)
        Me.LoadXML()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only empties the list; the rule objects themselves are not changed.
        MyBase.List.Clear()
    End Sub

    Default Public Property Item(ByVal index As Integer) As clsRegEx
        Get
            Return (CType(MyBase.List.Item(index), clsRegEx))
        End Get
        Set(ByVal Value As clsRegEx)
            MyBase.List.Item(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As clsRegEx) As Integer
        Return (MyBase.List.Add(value))
    End Function

    Public Sub AddRange(ByVal value As clsRegEx())
        Dim i As Integer
        For i = 0 To (value.Length - 1)
            Me.Add(value(i))
        Next i
    End Sub

    Public Sub AddRange(ByVal value As colRegExList)
        Dim i As Integer
        For i = 0 To (value.Count - 1)
            Me.Add(value(i))
        Next i
    End Sub

    Public Function Contains(ByVal value As clsRegEx) As Boolean
        Return (MyBase.List.Contains(value))
    End Function

    Public Sub CopyTo(ByVal array As clsRegEx(), ByVal index As Integer)
        MyBase.List.CopyTo(array, index)
    End Sub

    ''' <summary>
    ''' Each rule is recreated property by property, so changing a copied rule leaves the rules in
    ''' this list unchanged.
    ''' </summary>
    Public Function Clone() As colRegExList
        Dim ret As New colRegExList()
        Dim rx As clsRegEx
        Dim neu As clsRegEx
        For Each rx In MyBase.List
            neu = New clsRegEx()
            With neu
                .Active = rx.Active
                .Description = rx.Description
                .Priority = rx.Priority
                .Pattern = rx.Pattern
                .intern = rx.intern
                .FuncName = rx.FuncName
            End With
            ret.Add(neu)
        Next
        Return ret
    End Function

    Public Function IndexOf(ByVal value As clsRegEx) As Integer
        Return (MyBase.List.IndexOf(value))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As clsRegEx)
        MyBase.List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As clsRegEx)
        MyBase.List.Remove(value)
    End Sub

    ''' <summary>
    ''' Loaded rules are appended to the current contents. A missing or unreadable file is ignored
    ''' silently; a file whose content cannot be read is first kept as a copy with ".bak" added to
    ''' its name, as a save overwrites it.
    ''' </summary>
    Private Sub LoadXML()
        Try
            If File.Exists(XMLFileName) Then
                Dim serU As XmlSerializer
                Using readerU As StreamReader = New StreamReader(XMLFileName)
                    serU = New XmlSerializer(Me.GetType())
                    ' Deserialize yields a separate list, and its rules are appended to the
                    ' current ones.
                    Me.AddRange(CType(serU.Deserialize(readerU), colRegExList))
                End Using
            End If
        Catch ex As InvalidOperationException
            File.Copy(XMLFileName, XMLFileName & ".bak", True)
        Catch ex As Exception
        End Try

        ' DefaultRegExList clears the list before adding, so the result is exactly the twenty
        ' default rules.
        If MyBase.List.Count = 0 Then
            DefaultRegExList()
        End If
    End Sub

    Public Sub SaveXML()
        Dim writerU As New XmlSerializer(Me.GetType())
        Dim fStream0 As New StreamWriter(XMLFileName)
        ' StreamWriter replaces an existing file, so the file ends up with only the current rules.
        writerU.Serialize(fStream0, Me)
        fStream0.Close()
    End Sub

    Function XMLFileName() As String
        ' Path.Combine keeps an absolute path taken from the setting; a bare name lands in the
        ' program's start folder.
        Return Path.Combine(Application.StartupPath, AppSettings.GetString("HeaderRegelListe", "Headers.xml"))
    End Function

    Public Sub DefaultRegExList()
        Clear()
        ' The first eleven entries are intern checks named by FuncName, and Description is the
        ' text shown for a hit.
        Add(New clsRegEx(True, "SpamAssin1", "X-SpamScore vom Provider gesetzt.", myEnums.SpamPriority.Mittel))
        Add(New clsRegEx(True, "Header1", "Absender fehlt oder ist fehlerhaft", myEnums.SpamPriority.Hoch))
        Add(New clsRegEx(True, "Header2", "Empfänger fehlt oder ist fehlerhaft", myEnums.SpamPriority.Hoch))
        Add(New clsRegEx(True, "Header3", "Betreff fehlt oder ist fehlerhaft", myEnums.SpamPriority.Hoch))
        Add(New clsRegEx(True, "Subject1", "Betreff enthält 'kreatives' Cialis", myEnums.SpamPriority.Hoch))
        Add(New clsRegEx(True, "Subject2", "Betreff enthält 'kreatives' Viagra", myEnums.SpamPriority.Hoch))
        Add(New clsRegEx(True, "Subject3", "Betreff enthält 'kreatives' Valium", myEnums.SpamPriority.Hoch))
        Add(New clsRegEx(True, "Subject4", "Betreff enthält 'kreativ' zerhackten Text", myEnums.SpamPriority.Hoch))
        Add(New clsRegEx(True, "Time1", "Fehlerhaftes oder fehlendes Versand-Datum", myEnums.SpamPriority.Mittel))
        Add(New clsRegEx(True, "Time2", "Die Laufzeit des E-Mail beträgt mehr als 2 Stunden", myEnums.SpamPriority.Mittel))
        Add(New clsRegEx(True, "Time3", "Empfangszeit liegt mind. 1h vor dem Absenden", myEnums.SpamPriority.Mittel))
        Add(New clsRegEx("^From:[""\s]*\<?\S+\@\S+\>?\s*$", "Absender enthält keinen realen Namen in Anführungszeichen", myEnums.SpamPriority.Niedrig))
        Add(New clsRegEx("^From:.*\d\d\@", "Absender endet mit Nummern", myEnums.SpamPriority.Niedrig))
        Add(New clsRegEx("^From:.*<\d\d", "Absender beginnt mit Nummern", myEnums.SpamPriority.Mittel))
        Add(New clsRegEx("^From:.*(?:^|\D)\d+[a-z]+\d+\S*\@", "Absender enthält abwechselnd Zahlen und Text Nr.1", myEnums.SpamPriority.Mittel))
        Add(New clsRegEx("^From:.*[a-z]+\d+[a-z]+\d+[a-z]+\w*\@", "Absender enthält abwechselnd Zahlen und Text Nr.2", myEnums.SpamPriority.Mittel))
        ' Needs at least one character and then five or more digits directly before the @, such as
        ' a local part ending in 12345, at one of the listed providers.
        Add(New clsRegEx("^(To|From|Cc|Reply-To):\s*<?\S+\d{5,}\@(?:aol|bigfoot|compuserve|excite|hotmail|juno|prodigy|yahoo|t-online)\.(?:com|net|org|de)", "Verwendet Adresse mit losen Zahlen bei einem grossen ISP", myEnums.SpamPriority.Mittel))
        Add(New clsRegEx("^Reply-To:\s*$", "REPLY-TO ist leer", myEnums.SpamPriority.Mittel))
        Add(New clsRegEx("^To:\s*""([^""@]+\@[^""@]+)""\s+<\1>\s*$", "Im Empfänger wird die Adresse als Realname wiederholt", myEnums.SpamPriority.Mittel))
        ' ":*" allows any number of colons, so every line starting with X-RBL-Warning counts.
        Add(New clsRegEx("^X-RBL-Warning:*", "Header mit X-RBL-Warnung.", myEnums.SpamPriority.Hoch))
    End Sub
End Class
