Imports syveTec.MessageBox
Imports MainLibrary.Settings
Imports MainLibrary.ErrorBox
Imports System.Windows.Forms


Partial Public Class frmMails
    Inherits System.Windows.Forms.Form

#Region "Controls"

#End Region


#Region "mail.Read"
#End Region


End Class
