Imports Microsoft.Win32
Imports System
Imports System.Data
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing
Imports System.Security.Permissions
Imports System.Security.Cryptography
Imports System.Management
Imports System.Text
Imports System.Threading.Thread
Imports System.Security.Principal

Partial Public Class cLicens
    ''' <summary>
    ''' Editor for key reading and writing
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents myEditor As FormLicense

    ''' <summary>
    ''' holds the License Owner
    ''' </summary>
    ''' <remarks></remarks>
    Public LicenseOwner As String = LicensTools.GetUserName
    ''' <summary>
    ''' holds the email string for contact derault Surpportmail from AssemblysXML
    ''' </summary>
    ''' <remarks></remarks>
    Public SupportEMail As String = LicensTools.GetString("Contact/EmailTo", "")

    ''' <summary>
    ''' holds the Homepage URL for contact derault Surpportmail from AssemblysXML
    ''' </summary>
    ''' <remarks></remarks>
    Public OrderHomepage As String = LicensTools.GetString("Contact/ShareIt", "")

    ''' <summary>
    '''Count of maximum Days for useing sharware
    ''' </summary>
    ''' <remarks></remarks>
    Public MaxDays As Int16 = 30

    ''' <summary>
    ''' holds the Licence Key
    ''' </summary>
    ''' <remarks></remarks>
    Private mlLicenseKey As Integer = 0

    ''' <summary>
    ''' application name string
    ''' </summary>
    ''' <remarks></remarks>
    Private mProduktName As String = Application.ProductName


    ''' <summary>
    ''' Constructor, Create a new Cryptolicens Instance
    ''' </summary>
    ''' <param name="sRegisterName">Name of application to register</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal sRegisterName As String)
        ProduktName = sRegisterName
    End Sub

    ''' <summary>
    ''' Create a License Key for an Softwareowner
    ''' </summary>
    ''' <param name="sSoftwareName">Name of Software</param>
    ''' <param name="sOwner">Owner</param>
    ''' <param name="WriteFile">Write the new key in the useing register/file</param>
    ''' <param name="lAnzahlLicense">number of license</param>
    ''' <returns>Return the key for entering in the dialog</returns>
    ''' <remarks></remarks>
    Public Function createLicenseKey(ByVal sSoftwareName As String, ByVal sOwner As String, ByVal WriteFile As Boolean, Optional ByVal lAnzahlLicense As Integer = 1) As Long
        Try
            If sSoftwareName.Trim.Equals(String.Empty) Then
                Throw New Exception("Name der Software fehlt")
            End If
            If (sOwner.Trim.Equals(String.Empty)) Then
                Throw New Exception("Name des Users fehlt")
            End If
            If (lAnzahlLicense < 1) Then
                Throw New Exception("Anzahl der Lizenzen kann nicht kleiner 1 sein.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Function
        End Try
        Dim nKey As Long = CalcKey(sSoftwareName, sOwner, lAnzahlLicense)
        If (WriteFile) Then
            mlLicenseKey = nKey
            LicenseOwner = sOwner
            WriteLicensFile()
        End If
        Return nKey
    End Function
    ''' <summary>
    ''' Show Editor
    ''' </summary>
    ''' <returns>true if try write Key from edit work</returns>
    ''' <remarks></remarks>
    Public Function showEditor() As Boolean
        If myEditor Is Nothing Then myEditor = New FormLicense
        SetFormVariable()
        If myEditor.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' hold the Produktname we use for registering in Microsoft Windows Registry and files
    ''' </summary>
    ''' <value>programname</value>
    ''' <returns>name of current programm</returns>
    ''' <remarks></remarks>
    Public Property ProduktName() As String
        Get
            Return mProduktName
        End Get
        Set(ByVal nName As String)
            mProduktName = nName
            ReadLicensFile()
        End Set
    End Property

    ''' <summary>
    ''' check if the current license is a expired sharewareversion
    ''' </summary>
    ''' <returns>true if not boouyed</returns>
    ''' <remarks></remarks>
    Public Function IsShareware() As Boolean
        Return CountLic < 1
    End Function
    ''' <summary>
    ''' Check if the current program must exit if out of used days
    ''' </summary>
    ''' <param name="WithShow">show message cancel and start</param>
    ''' <returns>return true if to out to end or cancel is hittet</returns>
    ''' <remarks></remarks>
    Public Function CheckMustExit(ByVal WithShow As Boolean) As Boolean
        If WithShow Then
            Return ShowSharewareMeldung(True)
        Else
            Return UsedDays > MaxDays
        End If
    End Function
    ''' <summary>
    ''' Check the sharewarenotiz and show it optional
    ''' </summary>
    ''' <param name="ExitIfOutMaxDays">show and wite message if out of daya</param>
    ''' <returns>true if the program must exit</returns>
    ''' <remarks></remarks>
    Public Function ShowSharewareMeldung(ByVal ExitIfOutMaxDays As Boolean) As Boolean
        Dim blResult As Boolean

        If Not IsShareware() Then Return False


        Dim sb As New Text.StringBuilder
        sb.Append("Sie verwenden eine Sharewareversion des Programm " & Application.ProductName & vbNewLine & vbNewLine)
        If Me.UsedDays <= Me.MaxDays Then
            sb.AppendFormat("Dieses ist der {0} Testtag von insgesamt {1} Tagen.", Me.UsedDays, MaxDays)
        Else
            sb.AppendFormat("Sie haben das Programm nun mehr als {0} Tage getestet. Der Testzeitraum ist leider abgelaufen und das Programm kann nun nicht mehr gestartet werden.", MaxDays)
        End If

        sb.Append(vbNewLine & vbNewLine)
        sb.Append("Möchten Sie sich jetzt registrieren lassen oder einen gültigen Lizenzschlüssel eingeben?")
        If MessageBox.Show(sb.ToString, "Shareware Version", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            blResult = Me.showEditor
        End If
        If blResult = False And Me.UsedDays > Me.MaxDays Then
            If ExitIfOutMaxDays Then
                MessageBox.Show("Das Programm wird beendet")
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' holds count of valned licens or shareware
    ''' </summary>
    ''' <value>Number of computer in license</value>
    ''' <returns>count if valny or 0 if not valned or expired shareware</returns>
    ''' <remarks>use the cLic.IsShareware to check if expired shareware</remarks>
    Public ReadOnly Property CountLic() As Integer
        Get
            Return Me.EnCryptLicenseCount(mlLicenseKey - BasisKey)
        End Get
    End Property

    ''' <summary>
    ''' readonly search licensnumer for current softwarename
    ''' </summary>
    ''' <value></value>
    ''' <returns>licens key</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LizenzKey() As Integer
        Get
            Return mlLicenseKey
        End Get
    End Property

    ''' <summary>
    ''' Read and calc count of useet Days from starting programm
    ''' </summary>
    ''' <value>count of days</value>
    ''' <returns>count of days</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property UsedDays() As Integer
        Get
            Dim StartDay As Date = readStartDay()
            WriteStartDay(StartDay)
            Dim mTS As TimeSpan = Today.Subtract(StartDay)
            Return mTS.Days
        End Get
    End Property
#Region "Supportfunktion for check usecoount"
    ''' <summary>
    ''' ReadStartDay, write if nessary in windows Register and from file encoded in system32"
    ''' </summary>
    ''' <returns>startdate</returns>
    ''' <remarks></remarks>
    Private Function readStartDay() As Date
        Dim StartDay As Date
        Dim MaxDate As Date
        'Read in Regist, 
        Dim oRD As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\" & VENDORNAME & "\" & Me.ProduktName, False)
        If oRD Is Nothing Then
            MaxDate = Date.MaxValue
        Else
            Dim sStartDay As String
            Try
                sStartDay = oRD.GetValue("CLSID").ToString
                sStartDay = System.Text.Encoding.ASCII.GetString(Convert.FromBase64String(sStartDay))
            Catch
                sStartDay = ""
            End Try
            If IsDate(sStartDay) Then
                MaxDate = CDate(sStartDay)
            Else
                MaxDate = Date.MaxValue
            End If
            oRD.Close()
        End If
        'read in file
        Dim sPfad As String = System.IO.Path.Combine(Environment.SystemDirectory(), StrReverse(Me.ProduktName.ToLower) & ".sys")
        Dim sTmp As String
        Dim tR As StreamReader
        Try
            tR = New StreamReader(sPfad)
            sTmp = tR.ReadLine
            tR.Close()

            sTmp = LicensTools.DecryptString128Bit(sTmp)
        Catch
            sTmp = ""

        Finally
            Try
                tR.Close()
            Catch
            End Try
        End Try

        If IsDate(sTmp) Then
            StartDay = CDate(sTmp)
        Else
            StartDay = Date.MaxValue
        End If

        If StartDay.Equals(MaxDate) Then
            If MaxDate.CompareTo(Today) > 0 Then
                Return Today
            Else
                Return MaxDate
            End If
        Else
            If StartDay.CompareTo(MaxDate) < 0 Then
                Return StartDay
            Else
                If MaxDate.CompareTo(StartDay) < 0 Then
                    Return MaxDate
                Else
                    Return Nothing
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Write StartDay in windows Register and file encoded in system32
    ''' </summary>
    ''' <param name="StartDay">Datum</param>
    ''' <remarks></remarks>
    Private Sub WriteStartDay(ByVal StartDay As Date)
        'write in Register
        Try
            Dim oRD As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\" & VENDORNAME & "\" & Me.ProduktName)
            oRD.SetValue("CLSID", Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(StartDay.ToString)))
            oRD.Flush()
            oRD.Close()
        Catch ex As Exception
        End Try
        'Write in file
        Dim sPfad As String = System.IO.Path.Combine(Environment.SystemDirectory(), StrReverse(Me.ProduktName.ToLower) & ".sys")
        Dim TR As StreamWriter
        Try
            TR = New StreamWriter(sPfad)
            TR.WriteLine(LicensTools.EncryptString128Bit(StartDay.ToString))
            TR.Close()

        Catch ex As Exception

        Finally
            Try
                TR.Close()
            Catch
            End Try
        End Try
    End Sub
#End Region

#Region "Write and Read licens File"
    ''' <summary>
    ''' write license file
    ''' </summary>
    ''' <returns>true if done</returns>
    ''' <remarks></remarks>
    Private Function WriteLicensFile() As Boolean
        Try
            Dim sPfad As String = System.IO.Path.Combine(Application.StartupPath, ProduktName & ".lic")
            Dim TR As New StreamWriter(sPfad)
            TR.WriteLine(LicensTools.EncryptString128Bit(LicenseOwner))
            TR.WriteLine(LicensTools.EncryptString128Bit(mlLicenseKey.ToString))
            TR.Flush()
            TR.Close()
            Microsoft.VisualBasic.FileSystem.SetAttr(sPfad, FileAttribute.Hidden Or FileAttribute.System)
            Return True
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Read License file
    ''' </summary>
    ''' <returns>true if done</returns>
    ''' <remarks></remarks>
    Private Function ReadLicensFile() As Boolean
        Dim sPfad As String = System.IO.Path.Combine(Application.StartupPath, ProduktName & ".lic")
        If Not System.IO.File.Exists(sPfad) Then Return False
        Try
            Dim sr As StreamReader = File.OpenText(sPfad)
            Dim sOwner As String = sr.ReadLine
            Dim sKey As String = sr.ReadLine
            sr.Close()
            LicenseOwner = LicensTools.DecryptString128Bit(sOwner).Trim
            mlLicenseKey = Convert.ToInt32(LicensTools.DecryptString128Bit(sKey).Trim)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "Key calc and writing functions"
    ''' <summary>
    ''' Holds Number of Licence Computers, wie check
    ''' </summary>
    ''' <returns>Number</returns>
    ''' <remarks></remarks>
    Private Function EnCryptLicenseCount(ByVal lKey As Long) As Integer
        Dim S1 As Single = CSng(lKey Xor lXOR) / mlQuersumme / 100
        If CType(S1, Integer) = S1 And S1 <= 255 And S1 > 0 Then
            Return CType(S1, Integer)
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Crypt Number of Licence Computers
    ''' </summary>
    ''' <returns>Number licens</returns>
    ''' <remarks></remarks>
    Private Function CryptLicenseCount(ByVal lCount As Integer) As Integer
        Return (mlQuersumme * lCount * 100) Xor lXOR
    End Function
    ''' <summary>
    ''' private Quersumme
    ''' </summary>
    ''' <remarks></remarks>
    Private mlQuersumme As Integer
    Private lXOR As Integer

    Private Const KEY_MAXVALUE As Double = 2147483648 '2^31 Pointabruch
    Private Const KEY_CHARRANGE As Int16 = 255 '2^8 max. ASCII Char
    Private Const LIC_COUNTMAX As Int16 = 255
    Private Const VENDORNAME = "CyveMex"

    ''' <summary>
    ''' Calc basic KeyNumber Fract for calc the Key from Owner and LicenseCount
    ''' </summary>
    ''' <returns>basic key</returns>
    ''' <remarks></remarks>
    Private Function BasisKey() As Integer
        mlQuersumme = 0
        Dim sTmp As String = LicenseOwner & mProduktName & VENDORNAME
        Dim lMaxKeyValue As Integer
        Dim lLen As Integer = Len(sTmp)
        lMaxKeyValue = CInt((lLen * (lLen + 1) / 2))
        'Grundteiler feststellen
        lMaxKeyValue = Int(KEY_MAXVALUE / (2 * KEY_CHARRANGE) / lMaxKeyValue)
        Dim lTmpAsc As Integer
        Dim lKey As Integer
        For i As Integer = 1 To lLen
            lTmpAsc = Asc(sTmp.Chars(i - 1))
            lKey += lMaxKeyValue * i * lTmpAsc
            mlQuersumme = (mlQuersumme + lTmpAsc) And 65535
        Next
        lXOR = mlQuersumme + (65536 * mlQuersumme And &H3FFFFFFF)
        Return lKey
    End Function

    ''' <summary>
    ''' Calc basic KeyNumber Fract for calc the Key from Owner and LicenseCount
    ''' </summary>
    ''' <param name="sSoftwareName">Nam of Software</param>
    ''' <param name="sLicenseOwner">Name of License Owner</param>
    ''' <returns>basic key</returns>
    ''' <remarks></remarks>
    Private Function BasisKey(ByVal sSoftwareName As String, ByVal sLicenseOwner As String) As Integer
        mlQuersumme = 0
        Dim sTmp As String = sLicenseOwner & sSoftwareName & VENDORNAME
        Dim lMaxKeyValue As Integer
        Dim lLen As Integer = Len(sTmp)
        lMaxKeyValue = CInt((lLen * (lLen + 1) / 2))
        'Grundteiler feststellen
        lMaxKeyValue = Int(KEY_MAXVALUE / (2 * KEY_CHARRANGE) / lMaxKeyValue)
        Dim lTmpAsc As Integer
        Dim lKey As Integer
        For i As Integer = 1 To lLen
            lTmpAsc = Asc(sTmp.Chars(i - 1))
            lKey += lMaxKeyValue * i * lTmpAsc
            mlQuersumme = (mlQuersumme + lTmpAsc) And 65535
        Next
        lXOR = mlQuersumme + (65536 * mlQuersumme And &H3FFFFFFF)
        Return lKey
    End Function

    ''' <summary>
    ''' Calc Key for Paramter
    ''' </summary>
    ''' <param name="lLicenseCount">Number of license Computers</param>
    ''' <returns>calced key</returns>
    ''' <remarks></remarks>
    Private Function CalcKey(ByVal lLicenseCount As Integer) As Integer
        Return BasisKey() + CryptLicenseCount(lLicenseCount)
    End Function

    ''' <summary>
    ''' Calc Key for Parameter
    ''' </summary>
    ''' <param name="sSoftwareName">Name of Software</param>
    ''' <param name="sLicenseOwner">Shared Name</param>
    ''' <param name="lLicenseCount">Number of License on this Name</param>
    ''' <returns>calced key</returns>
    ''' <remarks></remarks>
    Public Function CalcKey(ByVal sSoftwareName As String, ByVal sLicenseOwner As String, ByVal lLicenseCount As Integer) As Long
        Return BasisKey(sSoftwareName, sLicenseOwner) + CryptLicenseCount(lLicenseCount)
    End Function

#End Region
End Class
