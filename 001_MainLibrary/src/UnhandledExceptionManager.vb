''' <summary>
''' Shows an unhandled exception of the program to the user instead of ending it silently.
''' </summary>
Public Class UnhandledExceptionManager

    ''' <summary>
    ''' Each call adds both handlers again, so calling this twice would show every exception twice.
    ''' The AppDomain event covers exceptions from any thread. Application.ThreadException, which
    ''' catches exceptions on the Windows Forms UI thread, is hooked only when the program is not a
    ''' console app.
    ''' </summary>
    Public Shared Sub [AddHandler](ByVal blnConsoleApp As Boolean)
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf UnhandledExceptionHandler
        If Not blnConsoleApp Then
            AddHandler Application.ThreadException, AddressOf ThreadExceptionHandler
        End If
    End Sub

    Private Shared Sub ThreadExceptionHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        ShowException(e.Exception)
    End Sub

    Private Shared Sub UnhandledExceptionHandler(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        ShowException(CType(e.ExceptionObject, Exception))
    End Sub

    ''' <summary>
    ''' The full exception text, with its stack trace, goes to standard error, while the message box
    ''' shows only the short Message under the product name.
    ''' </summary>
    Private Shared Sub ShowException(ByVal ex As Exception)
        Console.Error.WriteLine(ex.ToString)
        MessageBox.Show("Es ist ein unerwarteter Fehler aufgetreten:" & vbNewLine & vbNewLine & ex.Message, _
                        Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Class
