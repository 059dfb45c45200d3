''' <summary>
''' Asks the user for a line of text.
''' </summary>
Public Class InputDialog

    ''' <summary>
    ''' Returns the text entered, or "" when the dialog is cancelled.
    ''' </summary>
    Public Shared Function InputBox(ByVal Prompt As String, ByVal Title As String, ByVal DefaultResponse As String) As String
        Return Microsoft.VisualBasic.Interaction.InputBox(Prompt, Title, DefaultResponse)
    End Function

End Class
