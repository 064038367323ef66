' The rate rows of xSDTBP.R, STBP.R and TPRS.TBP (plan|age|term|rates..., read by ReadTextFile) are not in the source.
Partial Public Class xSDTBP
    Public Shared R() As String = {}
End Class
Public Class STBP
    Public Shared R() As String = {}
End Class
Public Class TPRS
    Public Shared TBP() As String = {}
End Class
''' <summary>
''' Shared store of one quote's figures. The letter prefix on each field groups a set of figures.
''' The suffix is the payment mode as AnnualisedPremium reads it: YP yearly, HP half-yearly, QP
''' quarterly, EP monthly, and SP for mode S. Because every field is Shared, only one set of figures
''' exists at a time.
''' </summary>
Public Class PremiumFigures
    Public Shared ShortName As String = ""

    Public Shared B_SA As Double = 0, B_YP As Double = 0, B_HP As Double = 0, B_QP As Double = 0, B_EP As Double = 0, B_SP As Double = 0
    Public Shared D_SA As Double = 0, D_YP As Double = 0, D_HP As Double = 0, D_QP As Double = 0, D_EP As Double = 0, D_SP As Double = 0
    Public Shared T_SA As Double = 0, T_YP As Double = 0, T_HP As Double = 0, T_QP As Double = 0, T_EP As Double = 0, T_SP As Double = 0
    Public Shared C_SA As Double = 0, C_YP As Double = 0, C_HP As Double = 0, C_QP As Double = 0, C_EP As Double = 0, C_SP As Double = 0
    Public Shared W_YP As Double = 0, W_HP As Double = 0, W_QP As Double = 0, W_EP As Double = 0, W_SP As Double = 0
    Public Shared AD_SA As Double = 0, AD_YP As Double = 0, AD_HP As Double = 0, AD_QP As Double = 0, AD_EP As Double = 0, AD_SP As Double = 0
    Public Shared A_YP As Double = 0, A_HP As Double = 0, A_QP As Double = 0, A_EP As Double = 0, A_SP As Double = 0
    Public Shared S_YP As Double = 0, S_HP As Double = 0, S_QP As Double = 0, S_EP As Double = 0, S_SP As Double = 0
    Public Shared R_S_YP As Double = 0, R_S_HP As Double = 0, R_S_QP As Double = 0, R_S_EP As Double = 0, R_S_SP As Double = 0
    Public Shared TO_YP As Double = 0, TO_HP As Double = 0, TO_QP As Double = 0, TO_EP As Double = 0, TO_SP As Double = 0
    Public Shared R_TO_YP As Double = 0, R_TO_HP As Double = 0, R_TO_QP As Double = 0, R_TO_EP As Double = 0, R_TO_SP As Double = 0

    ''' <summary>
    ''' ClearALLVal does not reset these fields or ShortName, so they keep their values until they
    ''' are assigned elsewhere.
    ''' </summary>
    Public Shared Mat_Val As Double
    Public Shared xTaxSaved As Double = 0
    Public Shared xTaxSaved2 As Double = 0
    Public Shared xOldTaxSaved As Double = 0
    Public Shared xOldTaxSaved2 As Double = 0
    Public Shared xSAPRMT As Double

    ''' <summary>
    ''' Zeroes every SA and per-mode premium field declared above, so a new set of figures does not
    ''' add to old ones.
    ''' </summary>
    Public Shared Sub ClearALLVal()
        B_SA = 0 : B_YP = 0 : B_HP = 0 : B_QP = 0 : B_EP = 0 : B_SP = 0
        AD_SA = 0 : AD_YP = 0 : AD_HP = 0 : AD_QP = 0 : AD_EP = 0 : AD_SP = 0
        D_SA = 0 : D_YP = 0 : D_HP = 0 : D_QP = 0 : D_EP = 0 : D_SP = 0
        T_SA = 0 : T_YP = 0 : T_HP = 0 : T_QP = 0 : T_EP = 0 : T_SP = 0
        C_SA = 0 : C_YP = 0 : C_HP = 0 : C_QP = 0 : C_EP = 0 : C_SP = 0
        W_YP = 0 : W_HP = 0 : W_QP = 0 : W_EP = 0 : W_SP = 0
        A_YP = 0 : A_HP = 0 : A_QP = 0 : A_EP = 0 : A_SP = 0
        S_YP = 0 : S_HP = 0 : S_QP = 0 : S_EP = 0 : S_SP = 0
        R_S_YP = 0 : R_S_HP = 0 : R_S_QP = 0 : R_S_EP = 0 : R_S_SP = 0
        TO_YP = 0 : TO_HP = 0 : TO_QP = 0 : TO_EP = 0 : TO_SP = 0
        R_TO_YP = 0 : R_TO_HP = 0 : R_TO_QP = 0 : R_TO_EP = 0 : R_TO_SP = 0
    End Sub

    ''' <summary>
    ''' Converts the figures for the mode named by the first letter of XMode into yearly amounts,
    ''' multiplying each instalment by the instalments per year. It returns {total premium, total
    ''' rider premium, base premium, base plus AD premium}, and only the first two are rounded.
    ''' Plan, Term, PPT and PoltermCtr do not affect the result. An unmatched letter returns four
    ''' zeros, and an empty XMode makes Substring throw.
    ''' </summary>
    Public Shared Function AnnualisedPremium(ByVal XMode As String, ByVal Plan As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal PoltermCtr As Integer) As Double()
        Dim TotPrem As Double = 0, TotRiderPrem As Double = 0, BasePrem As Double = 0, BasePlusRiderPrem As Double = 0
        If XMode.Substring(0, 1).Equals("Y") = True Then
            TotPrem = System.Math.Round(TO_YP * 1)
            TotRiderPrem = System.Math.Round(R_TO_YP * 1)
            BasePrem = B_YP * 1
            BasePlusRiderPrem = (B_YP + AD_YP) * 1
        ElseIf XMode.Substring(0, 1).Equals("H") = True Then
            ' Example: TO_HP = 1234.6 gives Round(2469.2) = 2469, while B_HP = 1000.25 gives
            ' 2000.5, left unrounded.
            TotPrem = System.Math.Round(TO_HP * 2)
            TotRiderPrem = System.Math.Round(R_TO_HP * 2)
            BasePrem = B_HP * 2
            BasePlusRiderPrem = (B_HP + AD_HP) * 2

        ElseIf XMode.Substring(0, 1).Equals("Q") = True Then
            TotPrem = System.Math.Round(TO_QP * 4)
            TotRiderPrem = System.Math.Round(R_TO_QP * 4)
            BasePrem = B_QP * 4
            BasePlusRiderPrem = (B_QP + AD_QP) * 4

        ElseIf XMode.Substring(0, 1).Equals("M") = True OrElse XMode.Substring(0, 1).Equals("E") = True OrElse XMode.Substring(0, 1).Equals("N") = True Then
            TotPrem = System.Math.Round(TO_EP * 12)
            TotRiderPrem = System.Math.Round(R_TO_EP * 12)
            BasePrem = B_EP * 12
            BasePlusRiderPrem = (B_EP + AD_EP) * 12
        ElseIf XMode.Substring(0, 1).Equals("S") = True Then
            ' Mode S reads the SP fields once, with no scaling by a payment count.
            TotPrem = System.Math.Round(TO_SP * 1)
            TotRiderPrem = System.Math.Round(R_TO_SP * 1)
            BasePrem = B_SP
            BasePlusRiderPrem = (B_SP + AD_SP) * 1
        End If

        Return {TotPrem, TotRiderPrem, BasePrem, BasePlusRiderPrem}
    End Function

End Class
