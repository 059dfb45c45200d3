' Holds one message fetched from a mail account and rates it as spam. SPAMtest is the entry point:
' it resets the score and hit text, then stops at a matching trusted-sender entry. Otherwise it
' adds up six tests that read the shared SpamPhrasen and BadWordList collections and compares the
' sum with AppSetting.SpamScore2Del to set MarkToDelete. Each test that fires appends its
' description to the hit text on a new line. The send and delivery dates are not stored; they are
' parsed from header lines in Body on each access.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports POPinator.myEnums

Public Class clsEMail


  ''' <summary>
  ''' Fields never set keep "error!", which TestFuncHeader treats as a filled-in value.
  ''' </summary>
  Private m_From As String = "error!"
  Private m_Subject As String = "error!"
  Private m_ID As String
  Private m_Body As String = "error!"
  Private m_To As String = "error!"
  Private m_Spam As Boolean
  Private m_MailNummer As Integer
  Private m_toDelete As Boolean = False
  Private m_isNeu As Boolean = True
  Private m_isExist As Boolean = False
  Private m_size As Long
  Private m_treffer As String = String.Empty
  Private m_MailText As String = String.Empty
  ''' <summary>
  ''' Sum of all test scores from the last SPAMtest run, or -1 after a trusted-sender hit.
  ''' </summary>
  Private iScore As Single

  Public KontoName As String
  Public BodyContentType As String


  Public Sub New(ByVal sKonto As String)
    Me.KontoName = sKonto
  End Sub

  Public Property MailNumber() As Integer
    Get
      Return m_MailNummer
    End Get
    Set(ByVal Value As Integer)
      m_MailNummer = Value
    End Set
  End Property
  Public Property ID() As String
    Get
      Return m_ID
    End Get
    Set(ByVal Value As String)
      m_ID = Value
    End Set
  End Property
  Public Property [From]() As String
    Get
      Return m_From

    End Get
    Set(ByVal Value As String)
      m_From = Value
    End Set
  End Property
  Public Property Subject() As String
    Get
      Return m_Subject
    End Get
    Set(ByVal Value As String)
      m_Subject = Value
    End Set
  End Property
  Public Property Body() As String
    Get
      Return m_Body
    End Get
    Set(ByVal Value As String)
      m_Body = Value
    End Set
  End Property
  Public Property MailTo() As String
    Get
      Return m_To
    End Get
    Set(ByVal Value As String)
      m_To = Value
    End Set
  End Property

  Public Property Size() As Long
    Get
      Return m_size
    End Get
    Set(ByVal Value As Long)
      m_size = Value
    End Set
  End Property

  ''' <summary>
  ''' ID "abc" with number 3 gives "abcNR3".
  ''' </summary>
  Public ReadOnly Property Key() As String
    Get
      Return m_ID & "NR" & m_MailNummer.ToString
    End Get
  End Property

  Public ReadOnly Property SendDate() As decodeMailDate
    Get
      Return New decodeMailDate(GetSendDate)
    End Get
  End Property

  Public ReadOnly Property DeliveryDate() As decodeMailDate
    Get
      Return New decodeMailDate(GetDeliveryDate)
    End Get
  End Property


  Public Property MailText() As String
    Get
      Return m_MailText
    End Get
    Set(ByVal Value As String)
      m_MailText = Value
    End Set
  End Property

  Public Property isNeu() As Boolean
    Get
      Return m_isNeu
    End Get
    Set(ByVal Value As Boolean)
      m_isNeu = Value
    End Set
  End Property

  Public Property MarkToDelete() As Boolean
    Get
      Return m_toDelete
    End Get
    Set(ByVal Value As Boolean)
      m_toDelete = Value
    End Set
  End Property


  ''' <summary>
  ''' A trusted sender scores -1, so it never counts as suspect.
  ''' </summary>
  Public ReadOnly Property Spamverdacht() As Boolean
    Get
      Return iScore > 0
    End Get
  End Property

  Public ReadOnly Property SpamScore() As Single
    Get
      Return iScore
    End Get
  End Property

  Public ReadOnly Property SpamTreffer() As String
    Get
      Return m_treffer
    End Get
  End Property

  Public Sub SPAMtest()
    iScore = 0
    m_treffer = String.Empty

    ' A trusted-sender hit clears the delete mark, also one set by an earlier test.
    If WhiteList() Then
      MarkToDelete = False
      Return
    End If

    iScore += TestTime()
    iScore += TestRegEx()
    iScore += TestBadwordList()
    iScore += TestFuncHeader()
    iScore += TestSpamAssin()
    iScore += TestFuncSubject()

    ' Example: SpamScore2Del 5 and tests adding 2 + 3 mark the mail. With a threshold of 0 or
    ' less, every mail not on the trusted list is marked, even one scoring 0.
    MarkToDelete = iScore >= AppSetting.SpamScore2Del

  End Sub

  ''' <summary>
  ''' Searches From case-sensitively for the text of each active BadWordList entry whose SearchPath
  ''' is WhiteList and stops at the first hit; with no hit it returns the default False.
  ''' </summary>
  Private Function WhiteList() As Boolean
    Dim cScanWord As clsBadWord
    For Each cScanWord In BadWordList
      If cScanWord.Active And cScanWord.SearchPath = SpamPath.WhiteList Then
        If m_From.IndexOf(cScanWord.Text) > -1 Then
          iScore = -1
          m_treffer = m_treffer & "steht in der Freunde Liste"
          Return True
        End If
      End If
    Next
  End Function

  ''' <summary>
  ''' The function's own name serves as the running total, starting at 0.
  ''' </summary>
  Private Function TestSpamAssin() As Single
    Dim cMailVar As clsRegEx
    Dim intScore As Single
    For Each cMailVar In SpamPhrasen
      If cMailVar.Active And cMailVar.intern Then
        Select Case cMailVar.FuncName
          Case "SpamAssin1"
            ' Any exception inside, such as a number CSng cannot convert, ends this rule without
            ' adding a score.
            Try
              ' The header line is searched in the body, which holds the raw header text;
              ' Multiline lets ^ match at each line.
              Dim oRegex As New Regex("^X-SpamScore: (?<Wert>\d{1,}\.?\d*)", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
              Dim oMatch As Match = oRegex.Match(m_Body)
              If oMatch.Success Then
                ' The number only decides whether the rule fires. The amount added comes from the
                ' rule's Priority. Text after the number, e.g. "7 (hoch)", is not part of it.
                intScore = CSng(oMatch.Groups("Wert").Value)
                If intScore > 0 Then
                  TestSpamAssin += GetSpamValue(cMailVar.Priority)
                  m_treffer = m_treffer & vbNewLine & cMailVar.Description
                End If
              End If
            Catch ex As Exception
            End Try
        End Select
      End If
    Next
  End Function

  ''' <summary>
  ''' Time2 fires when delivery comes more than two hours after the send date, e.g. sent 10:00 and
  ''' delivered 12:30. Time3 fires when the send date lies more than an hour after delivery. Time1
  ''' has no check.
  ''' </summary>
  Private Function TestTime() As Single
    Dim MailDate As Date = SendDate.Datum
    Dim ZeitDif As TimeSpan
    Dim DelDate As Date = DeliveryDate.Datum
    For Each cMailVar As clsRegEx In SpamPhrasen
      If cMailVar.Active And cMailVar.intern Then
        Select Case cMailVar.FuncName
          Case "Time1"

          Case "Time2"
            ' Nothing for a Date is Date.MinValue, so Time2 and Time3 run only when both dates
            ' parsed to something later.
            If DelDate > Nothing And MailDate > Nothing Then
              ZeitDif = DelDate.Subtract(MailDate)
              If ZeitDif.TotalHours > 2 Then
                TestTime += GetSpamValue(cMailVar.Priority)
                m_treffer = m_treffer & vbNewLine & cMailVar.Description
              End If
            End If
          Case "Time3"
            If DelDate > Nothing And MailDate > Nothing Then
              ZeitDif = MailDate.Subtract(DelDate)
              If ZeitDif.TotalHours > 1 Then
                TestTime += GetSpamValue(cMailVar.Priority)
                m_treffer = m_treffer & vbNewLine & cMailVar.Description
              End If
            End If
        End Select
      End If
    Next
  End Function

  ''' <summary>
  ''' Each active built-in rule picks one fixed pattern and tests it against the subject, ignoring
  ''' case.
  ''' </summary>
  Private Function TestFuncSubject() As Single
    Dim sRegExText As String
    For Each cMailVar As clsRegEx In SpamPhrasen
      sRegExText = String.Empty
      If cMailVar.Active And cMailVar.intern Then
        Select Case cMailVar.FuncName
          Case "Subject1"
            ' Inside brackets "|" is a literal, so it is one more allowed character; "Cialis"
            ' matches, and so does "Class".
            sRegExText = "C+[i|l|í|a|à|ì|1|-]+s"
          Case "Subject2"
            sRegExText = "[V|\\\/]+[i|l|í|ì|1|-]+[ä|a|Á|à|À|i|l|í|ì|1|-]+[g|q|-]+r+[a|Á|à|ä|À]"
          Case "Subject3"
            sRegExText = "[V|\\\/]+[a|Á|à|.|-]+[l|1|i|í|ì|î|.|-]+u+m+"
          Case "Subject4"
            ' Five word characters, each split by one non-word character or underscore, e.g.
            ' "F.R.E.E.X" or "a b c d e".
            sRegExText = "\w[\W_]\w[\W_]\w[\W_]\w[\W_]\w"
          Case Else
            sRegExText = String.Empty
        End Select
        If Not sRegExText.Equals(String.Empty) Then
          Dim oRegEX As New Regex(sRegExText, RegexOptions.IgnoreCase Or RegexOptions.Multiline)
          Dim Matches As Match = oRegEX.Match(m_Subject)
          If Matches.Success Then
            TestFuncSubject += GetSpamValue(cMailVar.Priority)
            m_treffer = m_treffer & vbNewLine & cMailVar.Description
          End If
        End If
      End If
    Next
  End Function

  ''' <summary>
  ''' Fires when From, MailTo or Subject starts with "»»" or holds only whitespace; an entirely
  ''' empty field is skipped by the check below before that test.
  ''' </summary>
  Private Function TestFuncHeader() As Single
    Dim HeaderText As String = String.Empty
    For Each cMailVar As clsRegEx In SpamPhrasen
      HeaderText = String.Empty
      If cMailVar.Active And cMailVar.intern Then
        Select Case cMailVar.FuncName
          Case "Header1"
            HeaderText = [From]
          Case "Header2"
            HeaderText = MailTo
          Case "Header3"
            HeaderText = Subject
          Case Else
            HeaderText = String.Empty
        End Select
        If Not HeaderText.Equals(String.Empty) Then
          If HeaderText.StartsWith("»»") Or HeaderText.Trim.Equals(String.Empty) Then
            TestFuncHeader += GetSpamValue(cMailVar.Priority)
            m_treffer = m_treffer & vbNewLine & cMailVar.Description
          End If
        End If
      End If
    Next
  End Function

  ''' <summary>
  ''' Only user-defined rules (intern False) run here, each scoring the body through GetScore4Text;
  ''' any result above 0 is added.
  ''' </summary>
  Private Function TestRegEx() As Single
    Dim Score As Single
    For Each cMailVar As clsRegEx In SpamPhrasen
      If cMailVar.Active And Not cMailVar.intern Then
        Score = cMailVar.GetScore4Text(m_Body)
        If Score > 0 Then
          TestRegEx += Score
          m_treffer = m_treffer & vbNewLine & cMailVar.Description
        End If
      End If
    Next
  End Function

  Private Function TestBadwordList() As Single
    Dim Score As Single
    For Each cBadWord As clsBadWord In BadWordList
      If cBadWord.Active Then
        ' WhiteList entries fall to Case Else and add nothing here.
        Select Case cBadWord.SearchPath
          Case SpamPath.spFrom
            Score = cBadWord.GetScore4Text(m_From)
          Case SpamPath.spSubject
            Score = cBadWord.GetScore4Text(m_Subject)
          Case SpamPath.spAll
            ' spAll adds the From and Subject scores, so a word found in both can count in both.
            Score = cBadWord.GetScore4Text(m_From)
            Score += cBadWord.GetScore4Text(m_Subject)
          Case Else
            Score = 0
        End Select
        If Score > 0 Then
          TestBadwordList += Score
          m_treffer = m_treffer & vbNewLine & cBadWord.GetDescription
        End If
      End If

    Next
  End Function

  ''' <summary>
  ''' BodyContentType must be set first; any other value returns the default False. The test is
  ''' case-sensitive, as is the one in IsAttachment.
  ''' </summary>
  Public Function IsMultiPart() As Boolean
    If BodyContentType.StartsWith("multipart") Then Return True
  End Function

  ''' <summary>
  ''' True for any type ending in "mixed", e.g. "multipart/mixed".
  ''' </summary>
  Public Function IsAttachment() As Boolean
    If BodyContentType.EndsWith("mixed") Then
      Return True
    End If
  End Function

  ''' <summary>
  ''' Multiline lets ^ match at each line start, so only a line beginning "Date:" counts, not
  ''' "Delivery-Date:". The "." stops before a line feed but takes a carriage return, which is
  ''' trimmed. The value keeps the space after the colon, and no match gives "".
  ''' </summary>
  Private Function GetSendDate() As String
    Dim Regexobj As New Regex("^Date:(?<Date>.*)", RegexOptions.IgnoreCase _
        Or RegexOptions.Multiline Or RegexOptions.ExplicitCapture)
    Dim Matches As Match = Regexobj.Match(m_Body)
    If Matches.Success Then
      Return Matches.Groups("Date").Value.TrimEnd(Chr(13))
    Else
      Return String.Empty
    End If
  End Function

  ''' <summary>
  ''' Same parsing as GetSendDate, for the first "Delivery-Date:" line.
  ''' </summary>
  Private Function GetDeliveryDate() As String
    Dim Regexobj As New Regex("^Delivery-Date:(?<DDate>.*)", RegexOptions.IgnoreCase _
        Or RegexOptions.Multiline Or RegexOptions.ExplicitCapture)
    Dim Matches As Match = Regexobj.Match(m_Body)
    If Matches.Success Then
      Return Matches.Groups("DDate").Value.TrimEnd(Chr(13))
    Else
      Return String.Empty
    End If
  End Function


End Class
