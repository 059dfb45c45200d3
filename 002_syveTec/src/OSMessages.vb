Option Strict On
Option Explicit On 

''' <summary>
''' Ordered list of OSMessage items. OSNotifier reads it by position when rotating messages.
''' </summary>
Public Class OSMessages
    Inherits CollectionBase

#Region "Methods"

    Public Function Add(ByVal Text As String, ByVal Importance As OSMessage.MessageImportanceConstants, _
                        ByVal Link As Uri, ByVal Key As String) As Integer

        Dim NewOSMessage As OSMessage
        Dim M As OSMessage

        ' The key check walks every item, so each Add costs time in proportion to the list length.
        For Each M In List
            If M.Key = Key Then
                Throw New Exception("Duplicate keys not allowed")
            End If
        Next

        NewOSMessage = New OSMessage

        With NewOSMessage
            .Text = Text
            .Importance = Importance
            .Link = Link
            ' List.Add appends, so Index becomes this item's list position when it is added.
            .Index = List.Count
            .Key = Key
        End With

        Return List.Add(NewOSMessage)

    End Function

    ''' <summary>
    ''' This overload neither checks for a duplicate key nor sets Index. A Nothing message is not
    ''' added, and 0 is returned.
    ''' </summary>
    Public Function Add(ByVal Message As OSMessage) As Integer
        If Not Message Is Nothing Then
            Return List.Add(Message)
        Else
            Return Nothing
        End If
    End Function

    Public Sub Remove(ByVal Message As OSMessage)
        List.Remove(Message)

    End Sub

#End Region

#Region "Properties"

    Default Public Property Item(ByVal Index As Integer) As OSMessage
        Get
            Return DirectCast(List.Item(Index), OSMessage)
        End Get
        Set(ByVal Value As OSMessage)
            List.Item(Index) = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing when no key matches. The setter replaces the item at the matched
    ''' item's position in the list and does nothing when no key matches.
    ''' </summary>
    Default Public Property Item(ByVal Key As String) As OSMessage
        Get
            Dim I As OSMessage
            For Each I In List

                If I.Key = Key Then
                    Return I
                End If
            Next
        End Get
        Set(ByVal Value As OSMessage)
            Dim I As OSMessage, Index As Integer = -1
            For Each I In List
                If I.Key = Key Then
                    Index = List.IndexOf(I)
                    Exit For
                End If
            Next
            If Index > -1 Then
                List.Item(Index) = Value
            End If
        End Set
    End Property
#End Region

End Class
