' Holds the program's user options as plain properties over private fields and writes them as XML
' next to the executable. The options cover mail-check timing, the new-mail popup, and window
' positions and sizes. XmlSerializer reads and writes every public read/write property, so each
' property name becomes an XML element name. Only the two window-position getters add logic: a
' stored point with a negative coordinate is replaced by one that centers the window on the
' primary monitor. SaveXML overwrites the file named by XMLFileName with the current values.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Drawing
Imports MainLibrary.AppSettings
Imports POPinator.myEnums

''' <summary>
''' XmlSerializer needs no Serializable attribute; it uses the implicit parameterless constructor
''' and the public read/write properties.
''' </summary>
<Serializable()> Public Class Settings

  Private m_CheckEnabled As Boolean
  Private m_CheckInterval As Integer
  Private m_SpamScore2Del As Single
  Private m_AutoStart As Boolean
  Private m_DisplayNewMailPopup As Boolean
  Private m_DelayShowing As Integer
  Private m_DelayStaying As Integer
  Private m_DelayHiding As Integer
  Private m_KeepVisibleOnMouseOver As Boolean
  Private m_ReShowOnMouseOver As Boolean
  Private m_BoxWithSound As Boolean
  Private m_MailFormPos As Point
  Private m_MailFormSize As Size
  Private m_OptionFormPos As Point
  Private m_OptionFormSize As Size
  Private m_showFrmField As showField
  Private m_HeaderBoxHeight As Integer
  Private m_FieldWidth As Integer
  Private m_StatusBar As Boolean
  Private m_TippsBar As Boolean
  Private m_WriteUnreadMail As Boolean
  Private m_ShowAlertClosing As Boolean

#Region "Properties"

#Region "Check EMail"

  Public Property SpamScore2Del() As Single
    Get
      Return m_SpamScore2Del
    End Get
    Set(ByVal Value As Single)
      m_SpamScore2Del = Value
    End Set
  End Property

  Public Property CheckInterval() As Integer
    Get
      Return m_CheckInterval
    End Get
    Set(ByVal Value As Integer)
      m_CheckInterval = Value
    End Set
  End Property

  Public Property CheckEnabled() As Boolean
    Get
      Return m_CheckEnabled
    End Get
    Set(ByVal Value As Boolean)
      m_CheckEnabled = Value
    End Set
  End Property

  Public Property WriteUnreadMail() As Boolean
    Get
      Return m_WriteUnreadMail
    End Get
    Set(ByVal Value As Boolean)
      m_WriteUnreadMail = Value
    End Set
  End Property

  Public Property AutoStart() As Boolean
    Get
      Return m_AutoStart
    End Get
    Set(ByVal Value As Boolean)
      m_AutoStart = Value
    End Set
  End Property

  Public Property ShowAlertClosing() As Boolean
    Get
      Return m_ShowAlertClosing
    End Get
    Set(ByVal Value As Boolean)
      m_ShowAlertClosing = Value
    End Set
  End Property

#End Region

#Region "NewMailPopup"

  Public Property BoxWithSound() As Boolean
    Get
      Return m_BoxWithSound
    End Get
    Set(ByVal Value As Boolean)
      m_BoxWithSound = Value
    End Set
  End Property

  ''' <summary>
  ''' The XML element is named after the property, not the field, so renaming DisplayBox or any
  ''' other property means values saved under the old name are no longer mapped to it.
  ''' </summary>
  Public Property DisplayBox() As Boolean
    Get
      Return m_DisplayNewMailPopup
    End Get
    Set(ByVal Value As Boolean)
      m_DisplayNewMailPopup = Value
    End Set
  End Property

  Public Property BoxDauerEinblenden() As Integer
    Get
      Return m_DelayShowing
    End Get
    Set(ByVal Value As Integer)
      m_DelayShowing = Value
    End Set
  End Property

  Public Property BoxDauerAnzeige() As Integer
    Get
      Return m_DelayStaying
    End Get
    Set(ByVal Value As Integer)
      m_DelayStaying = Value
    End Set
  End Property

  Public Property BoxDauerAusblenden() As Integer
    Get
      Return m_DelayHiding
    End Get
    Set(ByVal Value As Integer)
      m_DelayHiding = Value
    End Set
  End Property

  Public Property KeepVisibleOnMouseOver() As Boolean
    Get
      Return m_KeepVisibleOnMouseOver
    End Get
    Set(ByVal Value As Boolean)
      m_KeepVisibleOnMouseOver = Value
    End Set
  End Property

  Public Property ReShowOnMouseOver() As Boolean
    Get
      Return m_ReShowOnMouseOver
    End Get
    Set(ByVal Value As Boolean)
      m_ReShowOnMouseOver = Value
    End Set
  End Property

#End Region

#Region "MailForm"

  Public Property showFrmField() As showField
    Get
      Return m_showFrmField
    End Get
    Set(ByVal Value As showField)
      m_showFrmField = Value
    End Set
  End Property


  Public Property HeaderBoxHeight() As Integer
    Get
      Return m_HeaderBoxHeight
    End Get
    Set(ByVal Value As Integer)
      m_HeaderBoxHeight = Value
    End Set
  End Property

  Public Property FieldWidth() As Integer
    Get
      Return m_FieldWidth
    End Get
    Set(ByVal Value As Integer)
      m_FieldWidth = Value
    End Set
  End Property

  Public Property StatusBar() As Boolean
    Get
      Return m_StatusBar
    End Get
    Set(ByVal Value As Boolean)
      m_StatusBar = Value
    End Set
  End Property

  Public Property TippsBar() As Boolean
    Get
      Return m_TippsBar
    End Get
    Set(ByVal Value As Boolean)
      m_TippsBar = Value
    End Set
  End Property

#End Region

#Region "Position + Size"
  ''' <summary>
  ''' Because the getter corrects the point, SaveXML writes the centered position, not a stored
  ''' negative one.
  ''' </summary>
  Public Property MailFormPos() As Point
    Get
      Return correctPosition(m_MailFormPos, m_MailFormSize)
    End Get
    Set(ByVal Value As Point)
      m_MailFormPos = Value
    End Set
  End Property

  Public Property MailFormSize() As Size
    Get
      Return m_MailFormSize
    End Get
    Set(ByVal Value As Size)
      m_MailFormSize = Value
    End Set
  End Property

  Public Property OptionFormPos() As Point
    Get
      Return correctPosition(m_OptionFormPos, m_OptionFormSize)
    End Get
    Set(ByVal Value As Point)
      m_OptionFormPos = Value
    End Set
  End Property

  ''' <summary>
  ''' Called only by the position getters; a point with both coordinates at zero or above comes back
  ''' unchanged.
  ''' </summary>
  Private Function correctPosition(ByVal valuePos As Point, ByVal valueSize As Size) As Point
    Dim currectPoint As Point
    ' One negative coordinate is enough to recenter on both axes.
    If valuePos.X < 0 Or valuePos.Y < 0 Then
      Dim ScreenSize As Size = SystemInformation.PrimaryMonitorSize
      Dim intHeight As Integer = ScreenSize.Height
      Dim intWidth As Integer = ScreenSize.Width
      ' CInt rounds half to even: on a 1920x1080 screen an 800x601 window gives Y = 479/2 = 239.5,
      ' rounded to 240, and X = 1120/2 = 560. A window larger than the screen yields a negative
      ' coordinate, which is returned as is.
      currectPoint.Y = CInt((intHeight - valueSize.Height) / 2)
      currectPoint.X = CInt((intWidth - valueSize.Width) / 2)
      Return currectPoint
    End If
    Return valuePos
  End Function
#End Region

#End Region

  Public Sub SaveXML()
    Dim Ser As XmlSerializer = New XmlSerializer(GetType(Settings))
    ' StreamWriter creates or overwrites the file and writes UTF-8.
    Dim tw As TextWriter = New StreamWriter(XMLFileName)
    Ser.Serialize(tw, Me)
    tw.Close()
  End Sub

  Public Function XMLFileName() As String
    ' The name comes from MainLibrary.AppSettings.GetString for the key "Programmeinstellungen",
    ' with "AppSettings.xml" as its second argument; Path.Combine returns that name alone if it is
    ' a rooted path.
    Return Path.Combine(Application.StartupPath, MainLibrary.AppSettings.GetString("Programmeinstellungen", "AppSettings.xml"))
  End Function

End Class
