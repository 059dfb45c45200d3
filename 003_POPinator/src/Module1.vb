' Builds OSMessage help entries for buttons and labels, weights spam priorities, and checks the
' format of e-mail addresses. Each help message has Information importance, uses the control's or
' label's Name as its Key, and joins the visible text with extra detail after a dash.
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports syveTec
Imports syveTec.VALBEVEXUserControl

Module Module1
    ''' <summary>
    ''' Only a HoverGradientButton yields a message, its text plus its tooltip; any other control
    ''' falls through, and the function returns Nothing.
    ''' </summary>
    Function HelpMessage(ByVal ctrl As Control) As OSMessage
        Dim retval As New OSMessage
        If TypeOf ctrl Is HoverGradientButton Then
            retval.Importance = OSMessage.MessageImportanceConstants.Information
            retval.Key = ctrl.Name
            retval.Text = ctrl.Text & " - " & DirectCast(ctrl, HoverGradientButton).ToolTipText
            Return retval
        End If
    End Function
    Function HelpMessage(ByVal txt As String, ByVal lbl As Label) As OSMessage
        Dim retval As New OSMessage
        retval.Importance = OSMessage.MessageImportanceConstants.Information
        retval.Key = lbl.Name
        retval.Text = lbl.Text & " - " & txt
        Return retval
    End Function
    ''' <summary>
    ''' Hoch gives 1, Mittel 0.5 and Niedrig 0.25; any other value falls through to the Single
    ''' default of 0.
    ''' </summary>
    Public Function GetSpamValue(ByVal Value As myEnums.SpamPriority) As Single
        Select Case Value
            Case myEnums.SpamPriority.Hoch
                Return 1
            Case myEnums.SpamPriority.Mittel
                Return 0.5
            Case myEnums.SpamPriority.Niedrig
                Return 0.25
        End Select
    End Function
    Public Function ValidEmailAddress(ByVal emailAddress As String) As String

        ' Define a regular expression for e-mail addresses.
        Dim rxEmail As Text.RegularExpressions.Regex = New Text.RegularExpressions.Regex("^([a-zA-Z0-9_\-])([a-zA-Z0-9_\-\.]*)@(\[((25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\.){3}|((([a-zA-Z0-9\-]+)\.)+))([a-zA-Z]{2,}|(25[0-5]|2[0-4][0-9]|1[0-9][0-9]|[1-9][0-9]|[0-9])\])$", Text.RegularExpressions.RegexOptions.IgnoreCase)

        ' Find matches.
        Dim matchEmail As System.Text.RegularExpressions.Match = rxEmail.Match(emailAddress)
        If matchEmail.Success Then
            Return ""
        Else
            Return "Die E-mail Adresse muß ein gültiges E-mail Adressenformat haben." & vbCr & "zum Beispiel: 'someone@example.com' "
        End If
    End Function
End Module
