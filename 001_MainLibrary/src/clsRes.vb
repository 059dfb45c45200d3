' Loads a bitmap embedded as a manifest resource in the executing assembly, returning Nothing on
' failure.
Option Strict On
Option Explicit On


Public Class clsRes

    Public Shared Function GetDLLEmbeddedBitmap(ByVal strName As String) As Bitmap
        Try
            ' Assembly name "Lib" and strName "a.png" give "Lib.a.png".
            Dim strIconName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name + "." + strName
            Return New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strIconName))
        Catch ex As Exception

        End Try
        ' Reached after any swallowed exception, so callers must check for Nothing.
        Return Nothing
    End Function

End Class
