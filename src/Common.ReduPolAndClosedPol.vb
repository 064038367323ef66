Partial Public Class Common
    ''' <summary>
    ''' True for a lapsed policy that has reduced paid-up value: DOM is after FUP, FUP lies more
    ''' than six months before FromDate, and premiums were paid for at least three years (FUP at
    ''' least three years after DOC). DOC and FUP must pass CheckDate first.
    ''' </summary>
    Public Shared Function ReduPol(PolNo As String, ByVal FromDate As String, ByVal DOC As String, ByVal DOM As String, ByVal FUP As String) As Boolean
        If CheckDate(DOC) = False Then Return False
        If CheckDate(FUP) = False Then Return False
        If FUP = "00/00/0000" Or FUP = "NO" Then Return False
        If DateTime.Compare(CDate(DOM), CDate(FUP)) <= 0 Then Return False
        If DateTime.Compare(CDate(FUP), CDate(FromDate).AddMonths(-6)) >= 0 Then Return False
        If DateTime.Compare(CDate(FUP), CDate(DOC).AddYears(3)) < 0 Then Return False
        Return True
    End Function
    ''' <summary>
    ''' True for a policy closed without value: DOM is after FUP, FUP lies more than five years
    ''' before today (past revival), and premiums were paid for less than three years.
    ''' </summary>
    Public Shared Function closedPol(PolNo As String, ByVal DOC As String, ByVal DOM As String, ByVal FUP As String) As Boolean
        If CheckDate(DOC) = False Then Return False
        If CheckDate(FUP) = False Then Return False
        If FUP = "00/00/0000" Or FUP = "NO" Then Return False
        If DateTime.Compare(CDate(DOM), CDate(FUP)) <= 0 Then Return False
        If DateTime.Compare(CDate(FUP), Today.AddYears(-5)) >= 0 Then Return False
        If DateTime.Compare(CDate(FUP), CDate(DOC).AddYears(3)) >= 0 Then Return False
        Return True
    End Function
End Class
