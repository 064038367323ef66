' Computes bonus, surrender, loan and maturity figures for one policy of the listed plan codes and
' writes them back through DoUpdatePolmasWithvalues and ShowData. Dates become month counts (month
' + year*12) held in class fields. CalBonusFromTable02, FindSVrate, FindCurrentBonusRate and
' FindFAB are called just before VestedBonus, SVrate, BonuscurrentRate and FABrate are read. The
' three nested loops act as a retry: the first pass computes and raises flags, and a flagged case
' sets AnaBonusFound and loops back, so the next pass skips the computation and only saves the
' values that flag left.
Option Explicit On

Imports System.Data.OleDb
Imports System.Security.Cryptography
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Month counts built as month + year*12, so subtracting two gives the months between them;
    ''' DurationInYrs holds elapsed years rounded to halves.
    ''' </summary>
    Dim FUPmm As Integer,
        DURATIONmm As Integer,
        DurationInYrs As Double,
        DurationInMonths As Integer,
        DOCmm As Integer
    ''' <summary>
    ''' SV, LV and MV are results read after the call, while StatusCode is an input that decides
    ''' whether any value is computed.
    ''' </summary>
    Public SV As Double,
        LV As Double,
        MV As Double,
        BonuscurrentRate As Double,
        FABrate As Double,
        StatusCode As String


#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Works out vested bonus, surrender, loan and maturity values into the public fields
    ''' VestedBonus, SV, LV and MV, then saves and shows them. It expects xDOC as dd/mm/yyyy, xFUP
    ''' as mm/yyyy and txttoday as dd/mm/yyyy. StatusCode must be set before the call.
    ''' </summary>
    Public Sub docalculations14(ByVal xPol, ByVal xPlanCode, ByVal xPolTerm, ByVal xPPT, ByVal xSA, ByVal xMode, ByVal xDOC, ByVal xFUP)
        Dim MVBasic As Double, TempString As String, AnaPolFound As Boolean, PYFU As Boolean,
            PYDoc As Boolean, AnaBonusFound As Boolean,
            DocFUMisMatch As Boolean, CurrentVB As Double
        MVBasic = 0
        AnaPolFound = False
        PYFU = False
        PYDoc = False
        AnaBonusFound = False
        DocFUMisMatch = False
        CurrentVB = 0

        TempString = Mid$(xDOC, 4, 2)
        ' An xDOC month of 04 or later gives A, and months 01 to 03 give J; AorJ is passed to
        ' CalBonusFromTable02.
        If Val(Mid$(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If

        ' Exits: AnaPolFound leaves both inner loops and reaches the outer tail, PYFU leaves only
        ' the innermost loop, and PYDoc restarts the innermost loop. Each re-entry sets
        ' AnaBonusFound, so the next pass goes straight to the save block and then reaches Exit
        ' Sub.
        Do
            Do
                Do
                    ' Only these plan codes are computed; any other code on the first pass saves
                    ' nothing and reaches Exit Sub, since DocFUMisMatch is still False.
                    If AnaBonusFound OrElse (xPlanCode = "14" Or xPlanCode = "014" Or
                                xPlanCode = "90" Or xPlanCode = "090" Or
                                xPlanCode = "91" Or xPlanCode = "091" Or xPlanCode = "103" Or xPlanCode = "102") Then

                        If Not AnaBonusFound Then
                            If Not AnaBonusFound Then
                                If Not AnaBonusFound Then
                                    ' Any other status saves every value as zero, because no flag
                                    ' is raised and MVBasic stays 0.
                                    If Not (StatusCode = "21" Or StatusCode = "31" Or StatusCode = "41" Or StatusCode = "42" Or
                                            StatusCode = "32" Or StatusCode = "33") Then
                                        VestedBonus = 0
                                        CurrentVB = 0
                                        SV = 0
                                        LV = 0
                                        MV = 0
                                    Else
                                        ' Drops one leading zero, so 014 becomes 14 while 103 is
                                        ' unchanged.
                                        If Mid$(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid$(xPlanCode, 2, 2)
                                        CalBonusFromTable02(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
                                        ' The table bonus is kept apart because VestedBonus may be
                                        ' zeroed below while the maturity sum still adds it.
                                        VBsavedForMaturity = VestedBonus

                                        'checking DOC and FUP
                                        Dim PayModemm As Integer = 0

                                        ' Example: month 04 of year Y is 4 + 12Y, so an xFUP five
                                        ' years after an xDOC in the same month is 60 months
                                        ' later.
                                        FUPmm = Val(Mid$(xFUP, 1, 2)) + Val(Mid$(xFUP, 4, 4)) * 12
                                        DOCmm = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12
                                        If xMode = "Y" Then
                                            PayModemm = 12
                                        ElseIf xMode = "H" Then
                                            PayModemm = 6
                                        ElseIf xMode = "Q" Then
                                            PayModemm = 3
                                        ElseIf xMode = "M" Then
                                            PayModemm = 1
                                        End If
                                        ' The gap must be a whole number of payment periods: 60
                                        ' months fits every mode, while 61 months with mode Q is a
                                        ' mismatch. A mode other than Y, H, Q or M leaves
                                        ' PayModemm at 0, and Integer Mod by zero raises
                                        ' DivideByZeroException.
                                        DocFUMisMatch = Not ((FUPmm - DOCmm) Mod PayModemm = 0)
                                        If Not DocFUMisMatch Then
                                            ' Fewer than 36 paid months zeroes the bonus,
                                            ' surrender and loan values, but the maturity checks
                                            ' below still run.
                                            If FUPmm - DOCmm >= 3 * 12 Then
                                                ' This is the paid share of xSA: 60 paid months in
                                                ' mode Y with xPPT 20 and xSA 100000 gives 5 / 20 *
                                                ' 100000 = 25000.
                                                CurrentVB = CInt((FUPmm - DOCmm) / PayModemm * xSA / (xPPT * 12 / PayModemm))
                                                CurrentVB += VestedBonus
                                                Dim Todaymm As Integer = 0
                                                Todaymm = Val(Mid$(txttoday.Text, 4, 2)) + Val(Mid$(txttoday.Text, 7, 4)) * 12
                                                DOCmm = Val(Mid$(xDOC, 4, 2)) + Val(Mid$(xDOC, 7, 4)) * 12
                                                DURATIONmm = Todaymm - DOCmm
                                                ' A day in xDOC later than today's day means the
                                                ' current month of duration is not yet complete.
                                                If Val(Mid$(txttoday.Text, 1, 2)) < Val(Mid$(xDOC, 1, 2)) Then
                                                    DURATIONmm = DURATIONmm - 1
                                                End If
                                                ' PYDoc marks a term that ended before the current
                                                ' month; it skips the surrender and maturity steps,
                                                ' and a later pass saves zeros.
                                                If DOCmm + xPolTerm * 12 < Todaymm Then PYDoc = True
                                                If Not PYDoc Then
                                                    DurationInMonths = DURATIONmm Mod 12
                                                    DurationInYrs = (DURATIONmm - DURATIONmm Mod 12) / 12
                                                    ' Leftover months round the years: 0 to 3 add
                                                    ' nothing, 4 to 8 add half a year and 9 to 11 a full
                                                    ' year, so 5 years 7 months is 5.5 and 5 years 10
                                                    ' months is 6.
                                                    If DurationInMonths > 3 And DurationInMonths < 9 Then
                                                        DurationInYrs = DurationInYrs + 0.5
                                                    ElseIf DurationInMonths > 8 Then
                                                        DurationInYrs = DurationInYrs + 1
                                                    End If
                                                    If DurationInYrs >= 3 Then
                                                        FindSVrate(xPolTerm, DurationInYrs)
                                                        SV = CurrentVB * SVrate / 100
                                                        LV = SV * 0.9
                                                        ' Loan value is 90% of SV rounded down to a multiple
                                                        ' of 250: SV 10100 gives 9090, then 9000.
                                                        LV = LV - LV Mod 250
                                                    Else
                                                        CurrentVB = 0
                                                        VestedBonus = 0
                                                        SV = 0
                                                        LV = 0
                                                    End If
                                                End If
                                            Else
                                                CurrentVB = 0
                                                VestedBonus = 0
                                                SV = 0
                                                LV = 0
                                            End If

                                            If Not PYDoc Then
                                                Dim currentDate As Date
                                                Dim PolMMMM As Integer
                                                Dim PolYYYYmm As Integer, PolTermmm As Integer
                                                ' Whole years paid up to xFUP, with the remainder
                                                ' dropped; 65 months gives 5, and PolTermmm is then
                                                ' the years of term still left.
                                                PolMMMM = (FUPmm - DOCmm)
                                                PolMMMM = PolMMMM - PolMMMM Mod 12
                                                PolMMMM = PolMMMM / 12
                                                PolTermmm = xPolTerm - PolMMMM
                                                MVBasic = 0
                                                currentDate = Today
                                                ' Current year times 12 with no month, so PolYYYYmm
                                                ' - 6 is month 6 of the previous year, and an
                                                ' earlier xFUP is flagged: PYFU with 3 or more paid
                                                ' years, otherwise AnaPolFound.
                                                PolYYYYmm = currentDate.Year * 12
                                                If PolMMMM >= 3 Then
                                                    PYFU = (FUPmm < PolYYYYmm - 6)
                                                Else
                                                    AnaPolFound = FUPmm < PolYYYYmm - 6
                                                End If

                                                If Not AnaPolFound Then
                                                    If Not PYFU Then
                                                        '====these variables are for maturity purposes=========================================

                                                        Dim ann1 As Double, FABBon As Double

                                                        FindCurrentBonusRate(14, xPolTerm, xPPT)
                                                        ' The current bonus rate is applied per thousand of
                                                        ' xSA for each remaining year of term.
                                                        ann1 = xSA * BonuscurrentRate * PolTermmm / 1000

                                                        FindFAB(xSA, xPolTerm)
                                                        FABBon = xSA * FABrate / 1000
                                                        ' Maturity adds xSA, the per-thousand FAB amount,
                                                        ' the table bonus saved before any zeroing and the
                                                        ' projected remaining bonus.
                                                        MVBasic = xSA + FABBon + VBsavedForMaturity + ann1
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' Results are saved and shown only when no flag was raised.
                        If Not AnaPolFound Then
                            If Not PYFU Then
                                If Not PYDoc Then
                                    ' On a re-entry pass AnaBonusFound lets the save go ahead and
                                    ' is cleared here, so the Exit Sub check below ends the call
                                    ' instead of another loop.
                                    If AnaBonusFound OrElse Not DocFUMisMatch Then
                                        AnaBonusFound = False
                                        MV = MVBasic
                                        DoUpdatePolmasWithvalues(xPol, VestedBonus, CurrentVB, SV, LV, MV)
                                        ShowData(xPol)
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' AnaPolFound leaves both inner loops, and the outer tail saves again with MV
                    ' at 0.
                    If AnaPolFound Then Exit Do
                    ' PYFU leaves only the innermost loop, and the middle loop's tail saves again
                    ' with MV equal to CurrentVB.
                    If PYFU Then Exit Do

                    ' Without PYDoc this ends the call unless DocFUMisMatch is set; a mismatch is
                    ' cleared, focus moves to txtDOC and the second check exits with nothing
                    ' saved.
                    If Not PYDoc Then
                        Do
                            If Not DocFUMisMatch Then Exit Sub
                            DocFUMisMatch = False
                            txtDOC.Focus()
                        Loop
                    End If
                    ' An expired term zeroes every value and loops once so the save block stores
                    ' the zeros with MV at 0.
                    PYDoc = False
                    txtPolTerm.Focus()
                    CurrentVB = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                    MV = 0
                    AnaBonusFound = True
                Loop While AnaBonusFound

                If AnaPolFound Then Exit Do
                PYFU = False
                ' A policy paid for 3 or more years but flagged by PYFU takes its paid share plus
                ' bonus as the maturity figure.
                MVBasic = CurrentVB
                AnaBonusFound = True
            Loop While AnaBonusFound

            AnaPolFound = False
            MVBasic = 0
            AnaBonusFound = True
        Loop While AnaBonusFound
    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

End Class
