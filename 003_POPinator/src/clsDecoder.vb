''' <summary>
''' Decodes encoded header words of the form "=?charset?B or Q?text?=".
''' </summary>
Public Class clsDecoder

  Private m_isCharSet As String
  Private m_isCrypt As String
  Private m_orgText As String
  Private m_decodeText As String
  Private m_encodeText As String

#Region "Constructor"

  Public Sub New()

  End Sub

  Public Sub New(ByVal xEntry As String)
    Me.codierterText = xEntry
  End Sub

#End Region

  Public ReadOnly Property CharSet() As String
    Get
      Return m_isCharSet
    End Get
  End Property

  Public ReadOnly Property decodierterText() As String
    Get
      Return m_decodeText
    End Get
  End Property

  ''' <summary>
  ''' Setting the text decodes it at once. decodierterText stays empty when no encoded word is
  ''' found.
  ''' </summary>
  Public Property codierterText() As String
    Get
      Return m_encodeText
    End Get
    Set(ByVal Value As String)
      m_encodeText = Value
      decode()
    End Set
  End Property

  Private Sub decode()

    m_decodeText = String.Empty
    ' Lazy groups let several encoded words on one line match separately. Text between them is
    ' dropped, and the decoded pieces are joined. CharSet and Crypt keep the values of the last
    ' word.
    Dim regexOBJ As New System.Text.RegularExpressions.Regex("=\?(?<CharSet>.+?)\?(?<Crypt>[Q|B])\?(?<Text>.+?)\?=", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
    Dim Matchliste As System.Text.RegularExpressions.MatchCollection = regexOBJ.Matches(m_encodeText)
    If Matchliste.Count > 0 Then
      Dim NeuerText As String
      For Each Matches As System.Text.RegularExpressions.Match In Matchliste
        m_isCharSet = Matches.Groups("CharSet").Value
        m_isCrypt = Matches.Groups("Crypt").Value
        NeuerText += encrypt(Matches.Groups("Text").Value)
      Next
      m_decodeText = NeuerText
    End If

  End Sub

  Private Shared ReadOnly Latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)

  Private Function encrypt(ByVal encodedString As String) As String
    Dim memBuffer As Integer = 1024 * 1024
    Dim DecodeBytes() As Byte

    Select Case m_isCrypt
      Case "b", "B"
        ' Base64 needs a length divisible by four, e.g. six characters get "==" to reach eight.
        If encodedString.Length Mod 4 <> 0 Then
          encodedString = encodedString & "="
          Do While encodedString.Length Mod 4 <> 0
            encodedString = encodedString & "="
          Loop
        End If
        DecodeBytes = Convert.FromBase64String(encodedString)

      ' Each line is decoded and the lines are joined without a line break, as in the header.
      Case "q", "Q"

        ' Latin-1 maps each byte to the character of the same code and back; "_" stands for a space.
        Dim stMem As New System.IO.MemoryStream(Latin1.GetBytes(encodedString.Replace("_", " ")))
        Dim strmRead As New System.IO.StreamReader(stMem, Latin1, True, memBuffer)

        Dim sBuffer As String = strmRead.ReadLine
        Dim sb As New System.Text.StringBuilder
        While Not sBuffer Is Nothing
          sb.Append(QPDecode(sBuffer.ToCharArray))
          sBuffer = strmRead.ReadLine
        End While
        stMem.Close()
        DecodeBytes = Latin1.GetBytes(sb.ToString)
    End Select
    ' The charset name comes from the encoded word; a name GetEncoding does not know throws.
    Return System.Text.Encoding.GetEncoding(Me.m_isCharSet).GetString(DecodeBytes)
  End Function

  ''' <summary>
  ''' Turns "=XX" into a character. "=0X" takes only the single digit, because Hex$ writes no
  ''' leading zero, e.g. "=0A" is read as "A" and gives a line feed. An "=" without two
  ''' characters after it stays as text.
  ''' </summary>
  Private Function QPDecode(ByVal Chars() As Char) As String

    Dim CharIndex, CharVal As Integer
    Dim CharString As String, QPString As New System.Text.StringBuilder
    For CharIndex = 0 To Chars.Length - 1
      If Chars(CharIndex) = "=" AndAlso CharIndex + 2 < Chars.Length Then
        If Chars(CharIndex + 1) = "0" Then
          CharString = Chars(CharIndex + 2)
        Else
          CharString = Chars(CharIndex + 1) & Chars(CharIndex + 2)
        End If
        CharVal = CInt(Val("&H" & CharString))
        ' Accepted only when the digits come back unchanged from Hex$, which is uppercase. So
        ' "=3D" decodes, while "=3d" or "=ZZ" keep the "=" as text.
        If CharString = Hex$(CharVal) Then
          QPString.Append(ChrW(CharVal))
          CharIndex = CharIndex + 2
        Else
          QPString.Append(Chars(CharIndex))
        End If
      Else
        QPString.Append(Chars(CharIndex))
      End If
    Next
    QPDecode = QPString.ToString
  End Function

End Class
