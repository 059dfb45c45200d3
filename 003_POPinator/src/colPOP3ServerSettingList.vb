' Keeps the settings of all POP3 accounts and saves them to an XML file with XmlSerializer. The
' file is named by the "ServerListe" application setting, with "Servers.xml" as the default, and
' lies in the application's startup folder. The Boolean constructor fills the list from that file.
' SaveXML writes the current items back to the same path.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports MainLibrary

<System.Serializable()> _
Public Class colPOP3ServerSettingList
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' A public field, so XmlSerializer writes it along with the items.
    ''' </summary>
    Public ServersLastRefreshed As Date

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal value As colPOP3ServerSettingList)
        MyBase.New()
        Me.AddRange(value)
    End Sub

    Public Sub New(ByVal value As clsPOP3ServerSetting())
        MyBase.New()
        Me.AddRange(value)
    End Sub

    ''' <summary>
    ''' The argument's value is ignored; any call to this overload loads from the file.
    ''' </summary>
    Public Sub New(ByVal LoadFromXML As Boolean)
        LoadXML()
    End Sub

    Default Public Overloads Property Item(ByVal index As Integer) As clsPOP3ServerSetting
        Get
            Return CType(MyBase.List.Item(index), clsPOP3ServerSetting)
        End Get
        Set(ByVal Value As clsPOP3ServerSetting)
            MyBase.List.Item(index) = Value
        End Set
    End Property

    Public Overloads Function Add(ByVal value As clsPOP3ServerSetting) As Integer
        Return MyBase.List.Add(value)
    End Function

    Public Sub AddRange(ByVal value As clsPOP3ServerSetting())
        Dim i As Integer
        For i = 0 To value.Length - 1
            Me.Add(value(i))
        Next i
    End Sub

    Public Sub AddRange(ByVal value As colPOP3ServerSettingList)
        Dim i As Integer
        For i = 0 To value.Count - 1
            Me.Add(value.Item(i))
        Next i
    End Sub

    Public Overloads Function Contains(ByVal value As clsPOP3ServerSetting) As Boolean
        Return MyBase.List.Contains(value)
    End Function

    ''' <summary>
    ''' A linear scan by KontoID that yields Nothing when no entry matches.
    ''' </summary>
    Public Function Find(ByVal KontoID As String) As clsPOP3ServerSetting
        Dim X As clsPOP3ServerSetting
        For Each X In MyBase.List
            If X.KontoID = KontoID Then
                Return X
            End If
        Next
    End Function


    Public Sub CopyTo(ByVal array As clsPOP3ServerSetting(), ByVal index As Integer)
        MyBase.List.CopyTo(array, index)
    End Sub

    Public Overloads Function IndexOf(ByVal value As clsPOP3ServerSetting) As Integer
        Return MyBase.List.IndexOf(value)
    End Function

    Public Overloads Sub Insert(ByVal index As Integer, ByVal value As clsPOP3ServerSetting)
        MyBase.List.Insert(index, value)
    End Sub

    Public Overloads Sub Remove(ByVal value As clsPOP3ServerSetting)
        MyBase.List.Remove(value)
    End Sub

    ''' <summary>
    ''' A missing file, or one that cannot be read or parsed, leaves the list empty without an
    ''' error. A file that cannot be parsed is first kept as a copy with ".bak" added to its name,
    ''' as a save overwrites it.
    ''' </summary>
    Private Sub LoadXML()
        Try
            If IO.File.Exists(XMLFileName()) = True Then
                Dim X As System.Xml.Serialization.XmlSerializer
                Using SR As IO.StreamReader = New IO.StreamReader(XMLFileName())
                    X = New System.Xml.Serialization.XmlSerializer(Me.GetType)
                    ' The file is read into a second list, and only its items are copied into this
                    ' one, so a stored ServersLastRefreshed is not carried over.
                    Me.AddRange(CType(X.Deserialize(SR), PoPinator.colPOP3ServerSettingList))
                End Using
            End If
        Catch ex As InvalidOperationException
            ' True overwrites an existing ".bak" from an earlier failure.
            IO.File.Copy(XMLFileName(), XMLFileName() & ".bak", True)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty list is written too, so deleted accounts stay deleted.
    ''' </summary>
    Public Sub SaveXML()
        Dim X As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(Me.GetType)
        ' A StreamWriter opened on a path replaces any existing file rather than appending to it.
        Dim SW As IO.StreamWriter = New IO.StreamWriter(XMLFileName())
        X.Serialize(SW, Me)
        SW.Close()
        SW = Nothing
    End Sub

    Public Function XMLFileName() As String
        ' If the setting holds an absolute path, Path.Combine returns that path and the startup
        ' folder is not used.
        XMLFileName = IO.Path.Combine(Application.StartupPath, AppSettings.GetString("ServerListe", "Servers.xml"))
    End Function
End Class
