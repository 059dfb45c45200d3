''' <summary>
''' The about text as RTF: product name and version, then "Shareware" with the trial days left,
''' or the licence owner with the number of licences.
''' </summary>
Public Class clsAbout

    ''' <summary>
    ''' When the owner is "Shareware", m_Count is shown as trial days left; otherwise it is the
    ''' licence count.
    ''' </summary>
    Private m_Owner As String
    Private m_Count As Integer

    Public Sub New(ByVal Owner As String, ByVal Count As Integer)
        m_Owner = Owner
        m_Count = Count
    End Sub

    Public ReadOnly Property RTF() As String
        Get
            ' The RTF header declares Tahoma as font 0, and \fs20 sets 10 pt, since RTF sizes are
            ' in half-points. The product name below uses \fs28, which is 14 pt bold.
            Dim sb As New System.Text.StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Tahoma;}}\f0\fs20 ")
            sb.Append("\b\fs28 " & Escape(Application.ProductName) & "\b0\fs20\par ")
            sb.Append(Escape("Version " & Application.ProductVersion) & "\par\par ")
            If m_Owner = "Shareware" Then
                sb.Append(Escape(String.Format("Shareware - noch {0} Testtage", m_Count)) & "\par ")
            Else
                sb.Append(Escape(String.Format("Lizenziert für {0} ({1} Lizenzen)", m_Owner, m_Count)) & "\par ")
            End If
            sb.Append("}")
            Return sb.ToString
        End Get
    End Property

    Private Shared Function Escape(ByVal Text As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In Text
            Select Case c
                Case "\"c, "{"c, "}"c
                    sb.Append("\" & c)
                Case Else
                    If AscW(c) > 127 Then sb.Append("\u" & AscW(c).ToString & "?") Else sb.Append(c)
            End Select
        Next
        Return sb.ToString
    End Function

End Class
