''' <summary>
''' Holds one notification: its text, an importance level, an optional link, an ignore flag, a list
''' position and a key. OSMessages stores these items, and OSNotifier reads them to choose an icon,
''' skip ignored items and open the link when clicked.
''' </summary>
Public Class OSMessage

#Region "Enumerations"

    Public Enum MessageImportanceConstants
        osIMPORT_LOW
        osIMPORT_MEDIUM
        osIMPORT_HIGH
        ''' <summary>
        ''' General, Information and Headline are aliases with the same values 0, 1 and 2, so they
        ''' match the same Case in OSNotifier's Paint.
        ''' </summary>
        General = osIMPORT_LOW
        Information = osIMPORT_MEDIUM
        Headline = osIMPORT_HIGH
    End Enum

#End Region

#Region "Member Variables"

    Private _Ignore As Boolean
    Private _Link As Uri
    Private _Text As String
    Private _Importance As MessageImportanceConstants
    Private _Index As Integer
    Private _Key As String

#End Region

#Region "Properties"
    ''' <summary>
    ''' GetNextMessage in OSNotifier skips any message with this set.
    ''' </summary>
    Public Property Ignore() As Boolean
        Get
            Return _Ignore
        End Get
        Set(ByVal Value As Boolean)
            _Ignore = Value
        End Set
    End Property

    Public Property Link() As Uri
        Get
            Return _Link
        End Get
        Set(ByVal Value As Uri)
            _Link = Value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal Value As String)
            _Text = Value
        End Set
    End Property

    Public Property Importance() As MessageImportanceConstants
        Get
            Return _Importance
        End Get
        Set(ByVal Value As MessageImportanceConstants)
            _Importance = Value
        End Set
    End Property

    ''' <summary>
    ''' The text-based OSMessages.Add sets this to the list position at insertion; it is not updated
    ''' when items are removed.
    ''' </summary>
    Public Property Index() As Integer
        Get
            Return _Index
        End Get
        Set(ByVal Value As Integer)
            _Index = Value
        End Set
    End Property

    Public Property Key() As String
        Get
            Return _Key
        End Get
        Set(ByVal Value As String)
            _Key = Value
        End Set
    End Property

#End Region

End Class
