Imports System.Reflection

''' <summary>
''' Answers the modal windows that the code under test opens: message boxes get the given button,
''' every other open form is handed to the test.
''' </summary>
Friend Module Dialogs

    ''' <summary>
    ''' The texts of the message boxes answered so far.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub WhileModal(ByVal action As Action, Optional ByVal handle As Action(Of Form) = Nothing, Optional ByVal messageButton As String = "OK")
        Dim busy As Boolean
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   Dim forms As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList
                                   For Each f As Form In forms.Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList
                                       Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                       f.Controls.OfType(Of Button).First(Function(b) b.Text = messageButton).PerformClick()
                                       forms.Remove(f)
                                   Next
                                   If handle Is Nothing OrElse busy OrElse forms.Count = 0 Then Return
                                   ' Handed on, so that a window the handler opens is answered by later ticks.
                                   busy = True
                                   forms(0).BeginInvoke(Sub()
                                                            Try
                                                                forms.ForEach(handle)
                                                            Finally
                                                                busy = False
                                                            End Try
                                                        End Sub)
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the window thread handle its messages until the condition holds or the time is up.
    ''' </summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 60) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return True
    End Function

End Module
