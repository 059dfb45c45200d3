' Turns one POP3 account, or all accounts together, into display strings for a detail view. Each
' constructor resolves the account from an identifier with an optional "ID" prefix; an unknown
' account falls back to the all-accounts view, and a running thread of a known account switches to
' thread view. The two flags showAll and showThread then decide, per property, whether the text
' comes from the server list, from one server's settings and counters, or from the thread's
' message. Thread view takes precedence over the stored values wherever both could apply.
Imports MainLibrary
Imports syveTec


''' <summary>
''' Liefert die Detailliearten Infos eines Kontos
''' </summary>
Public Class clsFormatKontoDetail

    Private srv As clsPOP3Server
    Private ThreadMsg As clsThreadMsg

    Private m_showAll As Boolean
    ''' <summary>
    ''' Setting this True clears showThread, so the two views stay exclusive; setting it False
    ''' leaves showThread as it is, and with both off the single-account view applies.
    ''' </summary>
    Public Property showAll() As Boolean
        Get
            Return m_showAll
        End Get
        Set(ByVal Value As Boolean)
            m_showAll = Value
            If m_showAll Then m_showThread = False
        End Set
    End Property

    Private m_showThread As Boolean
    ''' <summary>
    ''' Mirror of showAll: True clears showAll, False leaves it unchanged.
    ''' </summary>
    Public Property showThread() As Boolean
        Get
            Return m_showThread
        End Get
        Set(ByVal Value As Boolean)
            m_showThread = Value
            If m_showThread Then m_showAll = False
        End Set
    End Property

    ''' <summary>
    ''' liefert für ein einzelnes Konto die Werte
    ''' </summary>
    ''' <param name="KontoID"></param>
    Sub New(ByVal KontoID As String)
        ' ID am Anfang entfernen ...
        If KontoID.StartsWith("ID") Then
            ' Example: "ID7" becomes "7"; a name without the prefix is looked up unchanged.
            KontoID = KontoID.Substring(2)
        End If

        srv = Main.Servers.Find(KontoID)
        ' The properties read srv only when showAll is off, so an account that is not found must
        ' switch to the all-accounts view.
        If srv Is Nothing Then Me.showAll = True
    End Sub

    ''' <summary>
    ''' liefert für ein laufendes Konto die Werte
    ''' </summary>
    ''' <param name="ThreadMessage"></param>
    Sub New(ByVal ThreadMessage As clsThreadMsg)
        Dim KontoID As String = ThreadMessage.Name
        ' ID am Anfang entfernen ...
        If KontoID.StartsWith("ID") Then
            KontoID = KontoID.Substring(2)
        End If

        srv = Main.Servers.Find(KontoID)
        If srv Is Nothing Then Me.showAll = True
        Me.ThreadMsg = ThreadMessage
        ' Only a running thread of a known account switches to thread view. A finished one shows
        ' the stored account values.
        If ThreadMessage.isRunning AndAlso srv IsNot Nothing Then Me.showThread = True
    End Sub

    ''' <summary>
    ''' The branch outside the all view reads srv, so it relies on the account having been found.
    ''' </summary>
    Public ReadOnly Property CaptionText() As String
        Get
            If Me.showAll Then Return "alle Konten" Else Return srv.ServerSettings.ServerName
        End Get
    End Property
    Public ReadOnly Property LastDate() As String
        Get
            If Me.showThread Then Return "läuft noch"
            If showAll Then
                Return Tools.Date2String(Main.Servers.LastRefreshed)
            Else
                Return Tools.Date2String(srv.ServerSettings.LastRefreshed)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Example: 3 mails give "3 Mails mit " followed by the formatted size. A count of 0 or 1 gets
    ''' a space instead of "s", which yields "1 Mail  mit" with two spaces.
    ''' </summary>
    Public ReadOnly Property AnzahlMail() As String
        Get
            If Me.showAll Then Return Main.Servers.GetMailsCount.ToString & " Mail" & CType(IIf((Main.Servers.GetMailsCount > 1), "s", " "), String) & " mit " & Tools.FormatByte2String(Main.Servers.GetMailsSize, myEnums.valbevexFormatBytesConst.BYTES_AUTO, True)
            Return srv.GetMailsCount.ToString & " Mail" & CType(IIf((srv.GetMailsCount > 1), "s", " "), String) & " mit " & Tools.FormatByte2String(srv.GetMailsSize, myEnums.valbevexFormatBytesConst.BYTES_AUTO, True)
        End Get
    End Property
    Public ReadOnly Property AnzahlDelMail() As String
        Get
            If Me.showAll Then Return Main.Servers.GetDelMailsCount.ToString & " Mail" & CType(IIf((Main.Servers.GetDelMailsCount > 1), "s", " "), String) & " mit " & Tools.FormatByte2String(Main.Servers.GetDelMailsSize, myEnums.valbevexFormatBytesConst.BYTES_AUTO, True)
            ' The single-account branch takes the deleted counters from the server settings, not
            ' from count methods on srv.
            Return srv.ServerSettings.MailsDeletetd.ToString & " Mail" & CType(IIf((srv.ServerSettings.MailsDeletetd > 1), "s", " "), String) & " mit " & Tools.FormatByte2String(srv.ServerSettings.MailsDelSize, myEnums.valbevexFormatBytesConst.BYTES_AUTO, True)
        End Get
    End Property
    Public ReadOnly Property LetzteMeldung() As String
        Get
            ' Thread view needs ThreadMsg, which only the constructor taking a clsThreadMsg
            ' assigns.
            If Me.showThread Then Return Me.ThreadMsg.Message
            If showAll Then Return Main.Servers.lastMessage
            Return srv.LetzteMeldung
        End Get
    End Property

    Public ReadOnly Property ButtonCaption() As String
        Get
            If Me.showAll Then Return "Alle Konten abfragen"
            Return "Kontoabfrage starten"
        End Get
    End Property

End Class
