' Holds the settings of one POP3 account in a serializable object, along with counters for deleted
' mails and the time of its last refresh. The constructor gives each new instance a fresh GUID
' string as KontoID, and the lists use that key to find the account. A deserializer can restore a
' stored key through the KontoID setter. Enabled reads true only while the account is both
' switched on and marked Tested, so setting Enabled alone does not activate an account.
Imports System.DateTime

<System.Serializable()> _
Public Class clsPOP3ServerSetting
    Private m_Enabled As Boolean
    Private m_host As String
    ''' <summary>
    ''' 110 is the standard POP3 port and is used until a value is set.
    ''' </summary>
    Private m_port As Integer = 110
    Private m_userID As String
    Private m_password As String
    Private m_serverName As String
    ''' <summary>
    ''' The setter never lets this drop below the default of 5000, so that default is also the
    ''' minimum.
    ''' </summary>
    Private m_networkDelay As Integer = 5000
    Private m_tested As Boolean
    ''' <summary>
    ''' Only stored here; this class does not use it to limit anything.
    ''' </summary>
    Private m_ConnectTry As Integer = 3
    Private m_KontoID As String
    Private m_eMailAdresse As String = String.Empty
    ''' <summary>
    ''' These public fields are summed across all accounts by colPOP3ServerList.GetDelMailsCount and
    ''' GetDelMailsSize.
    ''' </summary>
    Public LastRefreshed As DateTime
    Public MailsDeletetd, MailsDelSize As Long


    Public Sub New()
        Dim tmpGUID As New System.Guid
        ' NewGuid is a shared method, so each call yields a new random GUID no matter what tmpGUID
        ' holds; every instance starts with its own key.
        m_KontoID = tmpGUID.NewGuid.ToString
    End Sub

    Public Property eMailAdresse() As String
        Get
            Return m_eMailAdresse
        End Get
        Set(ByVal Value As String)
            m_eMailAdresse = Value
        End Set
    End Property

    Public Property networkDelay() As Integer
        Get
            Return m_networkDelay
        End Get
        Set(ByVal Value As Integer)
            m_networkDelay = Value
            ' Any smaller value is raised, so setting 2000 stores 5000, while 8000 is kept as it
            ' is.
            If m_networkDelay < 5000 Then
                m_networkDelay = 5000
            End If
        End Set
    End Property

    Public Property ConnectTry() As Integer
        Get
            Return m_ConnectTry
        End Get
        Set(ByVal Value As Integer)
            m_ConnectTry = Value
        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            ' Both flags must be set; with m_Enabled True and m_tested False this returns False
            ' even though the setter just received True.
            If m_Enabled = True And m_tested = True Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            m_Enabled = Value
        End Set
    End Property

    Public Property ServerName() As String
        Get
            Return m_serverName
        End Get
        Set(ByVal Value As String)
            m_serverName = Value
        End Set
    End Property

    Public Property Host() As String
        Get
            Return m_host
        End Get
        Set(ByVal Value As String)
            m_host = Value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return m_port
        End Get
        Set(ByVal Value As Integer)
            m_port = Value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return m_userID
        End Get
        Set(ByVal Value As String)
            m_userID = Value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return m_password
        End Get
        Set(ByVal Value As String)
            m_password = Value
        End Set
    End Property

    Public Property Tested() As Boolean
        Get
            Return m_tested
        End Get
        Set(ByVal Value As Boolean)
            ' Setting this to False disables the account as seen through Enabled, while m_Enabled
            ' is kept.
            m_tested = Value
        End Set
    End Property

    Public Property KontoID() As String
        Get
            Return m_KontoID
        End Get
        Set(ByVal Value As String)
            ' Overwriting the key breaks the link to any list entry that was looked up by the old
            ' value.
            m_KontoID = Value
        End Set
    End Property
End Class
