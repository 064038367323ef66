' Stand-in for WMI (Windows Management Instrumentation), which Common.RegCodeAndDateHelpers.vb (GetMatchCode,
' GetUserCodeNew, GetUserCode) reaches through COM with GetObject("winmgmts:\\.\root\cimv2") and
' ExecQuery("Select * From Win32_UserAccount Where LocalAccount = TRUE"), reading .SID of each
' account. There is no WMI or COM here. SWbemServices carries the moniker's ProgId "winmgmts", so
' stubs/GetObjectByProgId.vb makes it for that call, and it answers the account query from this
' machine's own account data: the machine's identity (/etc/machine-id, or on Windows the account
' domain of the current user) gives the machine SID, and each local account its SID under it,
' the administrator (uid 0 here) with the relative id 500 as on Windows.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Principal

Namespace Global.WbemScripting

    ''' <summary>
    ''' The WMI service that the "winmgmts:" moniker opens.
    ''' </summary>
    <ProgId("winmgmts")>
    Public Class SWbemServices

        ''' <summary>
        ''' Answers "Select ... From Win32_UserAccount ..." with the local accounts of this
        ''' machine; other WMI classes are not stood in for.
        ''' </summary>
        Public Function ExecQuery(ByVal strQuery As String) As Object
            Dim words() As String = strQuery.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim i As Integer = Array.FindIndex(words, Function(w) w.Equals("From", StringComparison.OrdinalIgnoreCase))
            If i < 0 OrElse i + 1 >= words.Length OrElse Not words(i + 1).Equals("Win32_UserAccount", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("The WMI stand-in answers only Win32_UserAccount: " & strQuery)
            End If
            Return UserAccounts()
        End Function

        Private Shared Function UserAccounts() As List(Of Win32_UserAccount)
            Dim accounts As New List(Of Win32_UserAccount)
            If File.Exists("/etc/machine-id") AndAlso File.Exists("/etc/passwd") Then
                Dim machine As String = MachineSid(File.ReadAllText("/etc/machine-id").Trim())
                For Each line As String In File.ReadAllLines("/etc/passwd")
                    Dim f() As String = line.Split(":"c)
                    Dim uid As Long
                    If f.Length > 2 AndAlso Long.TryParse(f(2), uid) Then
                        accounts.Add(New Win32_UserAccount(machine & "-" & If(uid = 0, 500, 1000 + uid)))
                    End If
                Next
            Else
                Dim user As SecurityIdentifier = WindowsIdentity.GetCurrent().User
                accounts.Add(New Win32_UserAccount(user.AccountDomainSid.Value & "-500"))
                accounts.Add(New Win32_UserAccount(user.Value))
            End If
            Return accounts
        End Function

        ''' <summary>
        ''' "S-1-5-21-a-b-c" with a, b, c the first three 32-bit words of the machine id.
        ''' </summary>
        Private Shared Function MachineSid(ByVal machineId As String) As String
            Dim sid As String = "S-1-5-21"
            For w As Integer = 0 To 2
                sid = sid & "-" & Convert.ToUInt32(machineId.Substring(w * 8, 8), 16)
            Next
            Return sid
        End Function
    End Class

    ''' <summary>
    ''' A local user account, as WMI's Win32_UserAccount gives it.
    ''' </summary>
    Public Class Win32_UserAccount
        Private ReadOnly accountSid As String

        Public Sub New(ByVal sid As String)
            accountSid = sid
        End Sub

        Public ReadOnly Property SID As String
            Get
                Return accountSid
            End Get
        End Property
    End Class

End Namespace
