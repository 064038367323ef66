' Holds shared policy-list and login state in ModuleWPR. The array starts empty and both counters
' start at -1, one below its first index.
Namespace PerFectNew
    Friend NotInheritable Class ModuleWPR
        Public Shared PoliciesArray() As String = {}
        Public Shared PolCtr As Integer = -1
        Public Shared ExtCtr As Integer = -1
        Public Shared fromdate As String = ""
        Public Shared todate As String = ""
        Public Shared ModuleUserName As String = ""
        Public Shared ModulePassWord As String = ""
        Public Shared ModulePolNumberForDOBetc As String = ""
    End Class
End Namespace
