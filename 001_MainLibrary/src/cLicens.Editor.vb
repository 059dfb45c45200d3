Partial Public Class cLicens

    ''' <summary>
    ''' Fills the dialog from the licence before it is shown.
    ''' </summary>
    Private Sub SetFormVariable()
        With myEditor
            .sEMail = SupportEMail
            .sWeb = OrderHomepage
            .lblTitel.Text = Application.ProductName
            .TextBox1.Text = LicenseOwner
            .iCountLic = CShort(CountLic)
        End With
    End Sub

    ''' <summary>
    ''' Checks the entered key with the key arithmetic of this class. A key that gives a licence
    ''' count above 0 is kept and written; otherwise the previous licence stays.
    ''' </summary>
    Private Sub myEditor_LicenseOnChange(ByVal sOwner As String, ByVal sKey As String) Handles myEditor.LicenseOnChange
        Dim oldOwner As String = LicenseOwner
        Dim oldKey As Integer = mlLicenseKey
        Dim iCount As Integer
        Try
            LicenseOwner = sOwner
            mlLicenseKey = CInt(Val(sKey))
            iCount = CountLic
        Catch
            iCount = 0
        End Try
        If iCount > 0 Then
            WriteLicensFile()
        Else
            LicenseOwner = oldOwner
            mlLicenseKey = oldKey
        End If
        myEditor.iCountLic(False) = CShort(iCount)
    End Sub

End Class
