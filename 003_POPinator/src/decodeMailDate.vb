Imports System.Text.RegularExpressions

''' <summary>
''' Reads the date of a mail header (RFC 2822, e.g. "Tue, 15 Dec 2026 10:30:00 +0100") as UTC.
''' Datum is Date.MinValue when the text cannot be read.
''' </summary>
Public Class decodeMailDate

    Private Shared ReadOnly Months() As String = {"jan", "feb", "mar", "apr", "may", "jun", "jul", "aug", "sep", "oct", "nov", "dec"}
    Private Shared ReadOnly DatePattern As New Regex("^\s*(?:[a-z]{3},)?\s*(?<d>\d{1,2})\s+(?<m>[a-z]{3})\s+(?<y>\d{2,4})\s+(?<h>\d{1,2}):(?<n>\d{2})(?::(?<s>\d{2}))?\s*(?<z>[+-]\d{4}|[a-z]+)?", RegexOptions.IgnoreCase)
    Private m_Datum As Date = Date.MinValue

    Public Sub New(ByVal HeaderDate As String)
        Dim m As Match = DatePattern.Match(If(HeaderDate, String.Empty))
        If Not m.Success Then Return
        Dim month As Integer = Array.IndexOf(Months, m.Groups("m").Value.ToLower) + 1
        Dim year As Integer = CInt(m.Groups("y").Value)
        If year < 50 Then year += 2000 Else If year < 1000 Then year += 1900
        Try
            Dim local As New Date(year, month, CInt(m.Groups("d").Value), CInt(m.Groups("h").Value), CInt(m.Groups("n").Value), If(m.Groups("s").Success, CInt(m.Groups("s").Value), 0))
            m_Datum = local.AddMinutes(-ZoneMinutes(m.Groups("z").Value))
        Catch ex As ArgumentException
            m_Datum = Date.MinValue
        End Try
    End Sub

    ''' <summary>
    ''' The offset of a zone such as "+0100", "EST" or "GMT" from UTC in minutes; an unknown or
    ''' missing zone counts as UTC.
    ''' </summary>
    Private Shared Function ZoneMinutes(ByVal Zone As String) As Integer
        If Zone.StartsWith("+") OrElse Zone.StartsWith("-") Then
            Dim minutes As Integer = CInt(Zone.Substring(1, 2)) * 60 + CInt(Zone.Substring(3, 2))
            Return If(Zone.StartsWith("-"), -minutes, minutes)
        End If
        Select Case Zone.ToUpper
            Case "EDT" : Return -4 * 60
            Case "EST", "CDT" : Return -5 * 60
            Case "CST", "MDT" : Return -6 * 60
            Case "MST", "PDT" : Return -7 * 60
            Case "PST" : Return -8 * 60
            Case Else : Return 0
        End Select
    End Function

    Public ReadOnly Property Datum() As Date
        Get
            Return m_Datum
        End Get
    End Property

    Public Overrides Function ToString() As String
        If m_Datum = Date.MinValue Then Return "unbekannt"
        Return m_Datum.ToString("dd.MM.yyyy HH:mm:ss")
    End Function

End Class
