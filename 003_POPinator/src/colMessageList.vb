' Keeps the mails of one account in a typed collection and rebuilds it from a fresh list of
' headers without losing track of which mails were already known. CopyFrom builds a mail for each
' header entry that has both a size and a header text. It clears isNeu when the mail was in the
' previous contents, matched either as the same object or by ID, and then replaces the whole
' contents. The Count properties scan the list for flags. MessageEnumerator wraps the base
' enumerator so that For Each over the collection gets typed clsEMail items.
Option Compare Binary
Option Explicit On 
Option Strict On

Imports System.ComponentModel

<System.Serializable()> _
Public Class colMessageList
    Inherits System.Collections.CollectionBase

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal value As colMessageList)
        MyBase.New()
        ' Adds each item of the given list in index order.
        Me.AddRange(value)
    End Sub

    Public Sub New(ByVal value As clsEMail())
        MyBase.New()
        Me.AddRange(value)
    End Sub

    Public Function Add(ByVal value As clsEMail) As Integer
        Return MyBase.List.Add(value)
    End Function

    Public Sub AddRange(ByVal value As clsEMail())
        Dim i As Integer
        For i = 0 To value.Length - 1
            Me.Add(value(i))
        Next
    End Sub

    Public Sub AddRange(ByVal value As colMessageList)
        For i As Integer = 0 To value.Count - 1
            Me.Add(value.Item(i))
        Next i
    End Sub

    Default Public Overloads Property Item(ByVal index As Integer) As clsEMail
        Get
            Return CType(MyBase.List.Item(index), clsEMail)
        End Get
        Set(ByVal Value As clsEMail)
            MyBase.List.Item(index) = Value
        End Set
    End Property

    Public Overloads Function IndexOf(ByVal value As clsEMail) As Integer
        Return MyBase.List.IndexOf(value)
    End Function

    Public Overloads Function Contains(ByVal value As clsEMail) As Boolean
        Return MyBase.List.Contains(value)
    End Function

    Public Overloads Sub Insert(ByVal index As Integer, ByVal value As clsEMail)
        MyBase.List.Insert(index, value)
    End Sub

    Public Overloads Sub Remove(ByVal value As clsEMail)
        MyBase.List.Remove(value)
    End Sub


    Public Sub CopyTo(ByVal array As clsEMail(), ByVal index As Integer)
        MyBase.List.CopyTo(array, index)
    End Sub

    Public Sub CopyFrom(ByVal HeaderCollection As colHeaderArrayList)

        ' The new contents are collected apart, so the old contents stay available for the
        ' "already known" comparison until the end.
        Dim NeueStrukture As New colMessageList
        Dim oldStruct As clsHeaderArray
        Dim tEMail, x As clsEMail

        'Neue Struktur aufbauen mit Array und Struktur
        For Each oldStruct In HeaderCollection
            ' Entries whose Size or Header is empty are dropped and do not appear in the rebuilt
            ' list.
            If Not oldStruct.Size.Equals(String.Empty) And Not oldStruct.Header.Equals(String.Empty) Then
                ' Each header entry builds its own mail object here, and CopyFrom then sets its
                ' number and size.
                tEMail = oldStruct.getHeader(oldStruct.Kontoname)
                tEMail.MailNumber = oldStruct.MailNumber
                tEMail.Size = oldStruct.getSize

                'Alt
                If MyBase.List.Contains(tEMail) Then
                    tEMail.isNeu = False

                Else
                    ' A mail that matches neither way keeps the isNeu value that getHeader gave
                    ' it.
                    For Each x In MyBase.List
                        If x.ID = tEMail.ID Then
                            tEMail.isNeu = False
                        End If
                    Next
                End If

                NeueStrukture.Add(tEMail)

            End If
        Next

        'Alte Listen leeren und befüllen
        MyBase.List.Clear()
        Me.AddRange(NeueStrukture)
    End Sub

    ''' <summary>
    ''' For Each over a colMessageList variable binds to this method and so yields clsEMail through
    ''' the typed Current.
    ''' </summary>
    Public Function GetEnumerator() As MessageEnumerator
        Return New MessageEnumerator(Me)
    End Function

    ''' <summary>
    ''' Counts mails still flagged isNeu after the last CopyFrom.
    ''' </summary>
    Public ReadOnly Property CountNewMsg() As Integer
        Get
            Dim tmpInt As Integer
            Dim Msg As clsEMail
            For Each Msg In MyBase.List
                If Msg.isNeu = True Then
                    tmpInt += 1
                End If
            Next
            Return tmpInt
        End Get
    End Property

    ''' <summary>
    ''' colPOP3ServerList uses this count to decide whether to start a deletion job.
    ''' </summary>
    Public ReadOnly Property CountMark2Del() As Integer
        Get
            Dim tmpInt As Integer
            Dim Msg As clsEMail
            For Each Msg In MyBase.List
                If Msg.MarkToDelete = True Then
                    tmpInt += 1
                End If
            Next
            Return tmpInt
        End Get
    End Property

    Public ReadOnly Property CountMark2Spam() As Integer
        Get
            Dim tmpInt As Integer
            Dim Msg As clsEMail
            For Each Msg In MyBase.List
                If Msg.Spamverdacht = True Then
                    tmpInt += 1
                End If
            Next
            Return tmpInt
        End Get
    End Property

End Class

''' <summary>
''' Wraps the collection's own enumerator so Current is typed as clsEMail, while the IEnumerator
''' members keep working for untyped callers.
''' </summary>
Public Class MessageEnumerator
    Implements IEnumerator

    Private baseEnumerator As IEnumerator
    Private temp As IEnumerable

    Public Sub New(ByVal mappings As colMessageList)
        ' Casting to IEnumerable calls CollectionBase's enumerator, not
        ' colMessageList.GetEnumerator, so creating the wrapper does not recurse.
        Me.temp = CType(mappings, IEnumerable)
        Me.baseEnumerator = temp.GetEnumerator
    End Sub

    Public ReadOnly Property Current() As clsEMail
        Get
            Return CType(baseEnumerator.Current, clsEMail)
        End Get
    End Property

    Public Function MoveNext() As Boolean
        Return baseEnumerator.MoveNext
    End Function
    ''' <summary>
    ''' The typed MoveNext and the interface MoveNext both advance the same base enumerator.
    ''' </summary>
    Public Function IEnumerator_MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
        Return baseEnumerator.MoveNext()
    End Function

    Public Sub Reset()
        baseEnumerator.Reset()
    End Sub
    Public Sub IEnumerator_Reset() Implements System.Collections.IEnumerator.Reset
        baseEnumerator.Reset()
    End Sub

    ''' <summary>
    ''' The interface's Current returns the same item untyped.
    ''' </summary>
    Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
        Get
            Return baseEnumerator.Current
        End Get
    End Property
End Class
