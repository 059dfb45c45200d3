''' <summary>
''' Die in syveTec verwendeten Ressourcen
''' </summary>
Public Class clsRes
    ''' <summary>
    ''' Ein in der DLL eingebettetes Bitmap zurückgeben
    ''' </summary>
    ''' <param name="strName">Name der Bitmap-Ressource</param>
    ''' <returns>Bitmap</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDLLEmbeddedBitmap(ByVal strName As String) As Bitmap
        ' The resource name is the executing assembly's simple name, a dot and strName, e.g.
        ' Foo.arrowup.png. Any failure is swallowed and Nothing is returned.
        Try
            Return New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & strName))
        Catch ex As Exception
        End Try
    End Function

End Class
