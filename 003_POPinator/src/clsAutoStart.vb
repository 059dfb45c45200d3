' Switches starting with Windows for the current user by writing or deleting a value under the
' registry's Run key. The value is named after the product and holds the executable path plus a
' start-hidden argument.
Imports Microsoft.Win32
Imports System.Windows.Forms.Application

Public Class clsAutoStart

  Public sProdukt As String = ProductName
  Public StartupPath As String = ExecutablePath & " " & MainLibrary.AppSettings.GetString("StartHidden", "/hiden")

  Private Reg As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")

  Public Sub New()

  End Sub

  Public Sub New(ByVal KeyName As String, ByVal ExecutablePath As String)
    Me.sProdukt = KeyName
    Me.StartupPath = ExecutablePath
  End Sub

  Public Property Status() As Boolean
    Get
      Dim ProduktFound As String = Reg.GetValue(sProdukt, "").ToString
      ' A missing value yields the default "", so Status is True only when a non-empty value
      ' exists.
      Return Not ProduktFound.Equals("")
    End Get
    Set(ByVal Value As Boolean)
      Dim bValue As Boolean = True
      If Value = False Then
        Reg.DeleteValue(sProdukt, False)
      ElseIf Value = bValue Then
        Reg.SetValue(sProdukt, Me.StartupPath)
      End If
    End Set
  End Property
End Class
