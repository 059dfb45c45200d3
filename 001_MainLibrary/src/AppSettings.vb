''' <summary>
''' The program's settings reader: the appSettings of the exe's configuration file, else the
''' default.
''' </summary>
Public Class AppSettings

    Public Shared Function GetString(ByVal key As String, Optional ByVal DefaultValue As String = "") As String
        Return LicensTools.GetString(key, DefaultValue)
    End Function

End Class
