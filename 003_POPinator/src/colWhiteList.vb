' Keeps trusted-sender entries, each a sender text and an active flag, in a typed CollectionBase
' list, and saves or loads the whole list as XML in the startup folder. The Boolean constructor
' loads from the file whatever value it receives; a missing file leaves the list empty.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Windows.Forms.Application
Imports MainLibrary.AppSettings

Public Class clsWhiteList

  Private m_Absender As String
  Private m_Aktiv As Boolean

  Public Sub New()
  End Sub

  Public Property Absender() As String
    Get
      Return m_Absender
    End Get
    Set(ByVal Value As String)
      m_Absender = Value
    End Set
  End Property

  Public Property Active() As Boolean
    Get
      Return m_Aktiv
    End Get
    Set(ByVal Value As Boolean)
      m_Aktiv = Value
    End Set
  End Property

End Class

<Serializable()> Public Class colWhiteList
  Inherits CollectionBase

  Public Sub New()
  End Sub

  Public Sub New(ByVal value As colWhiteList)
    MyBase.New()
    Me.AddRange(value)
  End Sub

  Public Sub New(ByVal value() As clsWhiteList)
    MyBase.New()
    Me.AddRange(value)
  End Sub

  Public Sub New(ByVal LoadFromXML As Boolean)
    MyBase.New()
    LoadXML()
  End Sub

  Public Function Add(ByVal value As clsWhiteList) As Integer
    Return (List.Add(value))
  End Function

  Public Sub AddRange(ByVal value() As clsWhiteList)
    For i As Integer = 0 To value.Length - 1
      Add(value(i))
    Next
  End Sub

  Public Sub AddRange(ByVal value As colWhiteList)
    For i As Integer = 0 To value.Count - 1
      Add(value(i))
    Next
  End Sub

  Default Public Property Item(ByVal index As Integer) As clsWhiteList
    Get
      Return CType(List(index), clsWhiteList)
    End Get

    Set(ByVal Value As clsWhiteList)
      List(index) = Value
    End Set
  End Property

  Public Sub SaveXML()
    Dim Ser As XmlSerializer = New XmlSerializer(Me.GetType)
    Dim tw As TextWriter = New StreamWriter(XMLFileName)
    Ser.Serialize(tw, Me)
    tw.Close()
  End Sub

  ''' <summary>
  ''' The file name comes from MainLibrary.AppSettings.GetString for "WhiteListe", with
  ''' "WhiteList.xml" as its second argument.
  ''' </summary>
  Public Function XMLFileName() As String
    Return Path.Combine(Application.StartupPath, MainLibrary.AppSettings.GetString("WhiteListe", "WhiteList.xml"))
  End Function

  Private Sub LoadXML()
    If File.Exists(XMLFileName) Then
      Using tr As TextReader = New StreamReader(XMLFileName)
        Dim Seri As XmlSerializer = New XmlSerializer(Me.GetType)
        ' DTDs are refused and no external resources are resolved, so a file with a DOCTYPE throws
        ' instead of loading.
        Dim xr As XmlReader = XmlReader.Create(tr, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing})
        ' XmlSerializer builds a separate colWhiteList through the parameterless constructor,
        ' which does not load, and its items are appended to this list.
        AddRange(CType(Seri.Deserialize(xr), colWhiteList))
      End Using
    End If
  End Sub

End Class
