Imports Microsoft.Win32

''' <summary>
''' Small helpers of the program: command line, embedded pictures, date and size texts and the
''' default e-mail client.
''' </summary>
Public Class Tools

    Private Shared ReadOnly ByteUnits() As String = {"Byte", "KB", "MB", "GB", "TB", "PB", "EB", "ZB", "YB"}

    ''' <summary>
    ''' True when the program was started with this argument (case-insensitive).
    ''' </summary>
    Public Shared Function ContainsCommand(ByVal Command As String) As Boolean
        Dim args() As String = Environment.GetCommandLineArgs
        For i As Integer = 1 To args.Length - 1
            If String.Compare(args(i), Command, True) = 0 Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' A bitmap embedded in the calling assembly, or Nothing when it is missing.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Shared Function GetEmbeddedBitmap4Me(ByVal Name As String) As Bitmap
        Dim asm As Reflection.Assembly = Reflection.Assembly.GetCallingAssembly
        Dim stream As IO.Stream = asm.GetManifestResourceStream(asm.GetName.Name & "." & Name)
        If stream Is Nothing Then Return Nothing
        Return New Bitmap(stream)
    End Function

    Public Shared Function Date2String(ByVal Value As Date) As String
        If Value = Date.MinValue Then Return "noch nie"
        Return Value.ToString("dd.MM.yyyy HH:mm:ss")
    End Function

    ''' <summary>
    ''' The size as text in the given unit; BYTES_AUTO picks the largest unit that keeps the
    ''' number at 1 or more, e.g. 1536 gives "1,5 KB".
    ''' </summary>
    Public Shared Function FormatByte2String(ByVal Bytes As Long, ByVal Unit As myEnums.valbevexFormatBytesConst, ByVal WithUnit As Boolean) As String
        Dim exponent As Integer = Unit
        If Unit = myEnums.valbevexFormatBytesConst.BYTES_AUTO Then
            Do While exponent < ByteUnits.Length - 1 AndAlso Math.Abs(Bytes) >= 1024 ^ (exponent + 1)
                exponent += 1
            Loop
        End If
        Dim value As Double = Bytes / 1024 ^ exponent
        Dim text As String = value.ToString(If(exponent = 0, "0", "0.##"), Globalization.CultureInfo.GetCultureInfo("de-DE"))
        If WithUnit Then text &= " " & ByteUnits(exponent)
        Return text
    End Function

    ''' <summary>
    ''' The program file of the default e-mail client as registered under Software\Clients\Mail
    ''' (the current user's first, then the machine's), or Nothing when none is found.
    ''' </summary>
    Public Shared Function GetDefaultEMailClient() As String
        For Each root As RegistryKey In New RegistryKey() {Registry.CurrentUser, Registry.LocalMachine}
            Using clients As RegistryKey = root.OpenSubKey("Software\Clients\Mail")
                If clients Is Nothing Then Continue For
                Dim client As String = CStr(clients.GetValue(""))
                If String.IsNullOrEmpty(client) Then Continue For
                Using command As RegistryKey = clients.OpenSubKey(client & "\shell\open\command")
                    If command Is Nothing Then Continue For
                    Dim line As String = CStr(command.GetValue("", "")).Trim
                    If line.StartsWith("""") Then
                        line = line.Substring(1, line.IndexOf(""""c, 1) - 1)
                    ElseIf line.IndexOf(" "c) > 0 Then
                        line = line.Substring(0, line.IndexOf(" "c))
                    End If
                    If line <> String.Empty Then Return line
                End Using
            End Using
        Next
        Return Nothing
    End Function

End Class
