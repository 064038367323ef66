' Normalises one policy's three date strings, its mode letter and its plan code, then hands them
' to the calculation routine for that plan. Every field is Shared, so all callers see one set of
' working values, and two calls running at once would overwrite each other's. CalCulateSLV first
' drops status 43 and policies whose term has already run out, pads the date parts, copies the
' inputs into shared fields and then dispatches. A flag-driven loop at its end finishes the call,
' except that plan 113 with a birth date gets its entry age there and jumps back for a second pass
' that skips the filters.
Partial Public Class LSMclass
    Public Shared policynumbers() As String
    Public Shared SelectedCustomerCodes() As String
    Public Shared count As Integer
    Public Shared CustomerCount As Integer
    ''' <summary>
    ''' Filled once, when the shared fields are first initialised, with today's date turned into
    ''' text in the current culture. It does not move on if the process keeps running past midnight.
    ''' </summary>
    Public Shared TodaySt As String = Today

    ''' <summary>
    ''' Start at zero and are never reset anywhere in CalCulateSLV, so they carry over from one
    ''' policy to the next.
    ''' </summary>
    Public Shared SV As Double = 0
    Public Shared LV As Double = 0
    Public Shared MV As Double = 0

    Public Shared AorJ As String
    Public Shared BTNumber As Integer
    Public Shared BTName As String
    Public Shared VBonDOC As Double
    Public Shared VBonFUP As Double
    Public Shared VestedBonus As Double
    Public Shared FUPmm As Integer
    Public Shared DURATIONmm As Integer
    Public Shared DurationInYrs As Double
    Public Shared DurationInMonths As Integer
    Public Shared DOCmm As Integer
    Public Shared DD As String
    Public Shared MM As String
    Public Shared YYYY As String
    Public Shared SVrate As Double
    Public Shared BonuscurrentRate As Double
    Public Shared FABrate As Double
    Public Shared PaidUpFactorMB As Double
    Public Shared stepcount As Integer
    Public Shared FUPforBonusCal As String

    ''' <summary>
    ''' Put back to -1 at the start of every CalCulateSLV call.
    ''' </summary>
    Public Shared RN As Integer
    Public Shared VBsavedForMaturity As Double

    ''' <summary>
    ''' Overwritten with fixed figures at the start of every CalCulateSLV call, so a change made to
    ''' them between calls does not last into the next one.
    ''' </summary>
    Public Shared LA179_12 As Double
    Public Shared LA179_16 As Double
    Public Shared LA179_20 As Double
    Public Shared LA165 As Double
    Public Shared AgeToday, EntryAge As Integer
    Public Shared SVfactorWL As Double
    Public Shared gmv165 As Double
    ''' <summary>
    ''' Holds the Premium argument of the latest call as a Double. Plans 165, 179 and 805 to 809 are
    ''' also passed it explicitly.
    ''' </summary>
    Public Shared xModalprm As Double
    ''' <summary>
    ''' Day, month and year parts of the raw DOB and DOC strings, stored for plans 805, 806, 808 and
    ''' 809. Assigning Mid text to an Integer converts it implicitly, so a non-numeric part throws.
    ''' </summary>
    Public Shared DOBdd805 As Integer
    Public Shared DOBmm805 As Integer
    Public Shared DOByyyy805 As Integer
    Public Shared DOCdd805 As Integer
    Public Shared DOCmm805 As Integer
    Public Shared DOCyyyy805 As Integer
    Public Shared EntryAge805 As Integer

    ''' <summary>
    ''' Parts of the plan 113 birth and commencement dates, filled by the final loop of CalCulateSLV
    ''' and passed to getentryage113, whose result goes to EntryAge113.
    ''' </summary>
    Public Shared DOBdd113 As Integer
    Public Shared DOBmm113 As Integer
    Public Shared DOByyyy113 As Integer
    Public Shared dobdd113x As String
    Public Shared dobmm113x As String
    Public Shared dobyyyy113x As String
    Public Shared docDD113 As Integer
    Public Shared docMM113 As Integer
    Public Shared docYYYY113 As Integer
    ''' <summary>
    ''' Set just before dispatch from the normalised inputs. Being Strings, they hold text forms of
    ''' the numbers, so txtSA gets sum as text, ComboMode the single upper-case mode letter and
    ''' ComboPolicy the status code.
    ''' </summary>
    Public Shared txtPlan As String
    Public Shared txtSA As String
    Public Shared txtPolTerm As String
    Public Shared txtPPT As String
    Public Shared txtDOC As String
    Public Shared txtFUP As String
    Public Shared ComboMode As String
    Public Shared ComboPolicy As String
    Public Shared EntryAge113 As Integer
    Public Shared diffDD As Integer
    Public Shared diffMM As Integer
    Public Shared diffYYYY As Integer

    ''' <summary>
    ''' Takes dates as dd/mm/yyyy text read by fixed position (day at 1, month at 4, year at 7), and
    ''' takes only the first letter of Mode. It returns nothing: its effects are the shared fields
    ''' it sets and the plan routine it calls.
    ''' </summary>
    Public Shared Sub CalCulateSLV(ByVal plan As String, ByVal Term As Integer, ByVal PPT As Integer, ByVal SA As Integer, ByVal Premium As Integer,
                                   ByVal Mode As String, ByVal StatusCode As String, ByVal DOC As String, ByVal FUP As String, ByVal DOB As String)


        ' These flags steer both the dispatch and the final loop. Each starts False and is only
        ' set by one of the filters below.
        Dim IsChecked As Boolean = False
        Dim checkisdbnullfotdob As Boolean = False
        Dim checkanniversaryfup As Boolean = False
        Dim checkapdisisdbnulldob As Boolean = False

        Dim varIsLaterCode As Boolean = False
        Dim varIsLaterPolicyCodeItems As Boolean = False
        Dim IsProcessed As Boolean = False

        LA179_12 = 275
        LA179_16 = 325
        LA179_20 = 425
        LA165 = 8


        RN = -1

        Dim PlanN As String = ""
        Dim xppt, polterm As Integer
        Dim sum As Double
        Dim mod1 As String
        Dim xdoc As String
        Dim xdob As String
        Dim xfup As String
        Dim pol As String

        polterm = 0
        xppt = 0
        sum = 0
        ' Only the first letter counts, upper-cased, so "monthly" and "M" both give M.
        mod1 = UCase(Mid(Mode, 1, 1))
        xdoc = ""
        xfup = ""
        pol = ""
        xdob = ""

        ' Status 43 skips all calculation. Nothing here resets SV, LV or MV, so they keep their
        ' previous values. Plan 113 comes back here once its entry age is worked out (IsChecked
        ' True), and every check below then lets it through to the dispatch.
DispatchAgain:
        If IsChecked = False And StatusCode = "43" Then
        Else

            ' The term-over test runs only on the first pass, and only for the five mode letters
            ' listed. Any other letter skips it.
            If IsChecked = False Then
                If (mod1 = "S" Or mod1 = "Y" Or mod1 = "H" Or mod1 = "Q" Or mod1 = "M") Then

                    ' Counts months as year*12+month. VB converts the Mid text to numbers here, so
                    ' the strings are added, not joined, and an empty or non-numeric DOC part
                    ' throws. With a DOC month of 6 and Term 20, the end count is DOC year*12 + 6
                    ' + 240. If that is below the current count, the term has run out.
                    If ((Mid(DOC, 4, 2) + Mid(DOC, 7, 4) * 12) + (Term * 12)) < Today.Year * 12 + Today.Month Then
                        checkanniversaryfup = True
                    End If

                End If
            End If

            ' A policy whose term has run out goes straight to the final loop, with no dispatch
            ' and no change to the shared results.
            If IsChecked = False And checkanniversaryfup = True Then
            Else

                If IsChecked = False Then
                    ' Arguments are copied into locals only on the first pass. The jump back for
                    ' plan 113 stays within the same call, so these locals keep their values.
                    PlanN = plan
                    polterm = Term
                    xppt = PPT
                    sum = CDbl(SA)
                    mod1 = UCase(Mid(Mode, 1, 1))
                    xModalprm = Premium

                    If plan = "113" Then

                        ' With a birth date plan 113 goes to the entry-age step at the end and
                        ' then back to the dispatch; without one it gets no calculation.
                        checkisdbnullfotdob = Not (Mid(DOB, 1, 2) = "")

                        If checkisdbnullfotdob = False Then
                            varIsLaterCode = True
                        End If
                    End If

                End If


                ' On the first pass, plan 113 with a birth date and plan 113 without one both skip
                ' the dispatch. Once IsChecked is True, both tests fail and the Else runs.
                If IsChecked = False And checkisdbnullfotdob = True Then
                Else
                    If IsChecked = False And varIsLaterCode = True Then
                    Else

                        'DOC Date Mask Conversion
                        IsChecked = False
                        Dim docDDD As String = Mid(DOC, 1, 2)
                        Dim docMMM As String = Mid(DOC, 4, 2)
                        Dim docYYYY As String = Mid(DOC, 7, 4)

                        ' Only day and month are padded. A part that is empty because the string
                        ' ends early becomes "0".
                        If docDDD.Length < 2 Then
                            docDDD = "0" & docDDD
                        End If
                        If docMMM.Length < 2 Then
                            docMMM = "0" & docMMM
                        End If

                        xdoc = docDDD & "/" & docMMM & "/" & docYYYY

                        'FUP Date Mask Conversion
                        docMMM = Mid(FUP, 4, 2)
                        If docMMM.Length < 2 Then
                            docMMM = "0" & docMMM
                        End If
                        docYYYY = Mid(FUP, 7, 4)
                        ' Keeps only the month and year of FUP, as mm/yyyy, and drops its day.
                        xfup = docMMM & "/" & docYYYY

                        If PlanN = "805" Or PlanN = "806" Or PlanN = "808" Or PlanN = "809" Then
                            checkapdisisdbnulldob = IsDBNull(DOB)
                        End If

                        If checkapdisisdbnulldob = False Then


                            'DOB Date Mask Conversion
                            docDDD = Mid(DOB, 1, 2)
                            docMMM = Mid(DOB, 4, 2)
                            docYYYY = Mid(DOB, 7, 4)

                            If PlanN = "805" Or PlanN = "806" Or PlanN = "808" Or PlanN = "809" Then
                                ' For plans 805, 806, 808 and 809, a birth date whose day, month
                                ' or year reads as zero through Val (empty, non-numeric or 00)
                                ' stops the call before dispatch. Other plans are not checked
                                ' here.
                                varIsLaterPolicyCodeItems = (Val(docDDD) = 0 Or Val(docMMM) = 0 Or Val(docYYYY) = 0)
                            End If

                            If varIsLaterPolicyCodeItems = False Then
                                If docDDD.Length < 2 Then
                                    docDDD = "0" & docDDD
                                End If
                                If docMMM.Length < 2 Then
                                    docMMM = "0" & docMMM
                                End If

                                xdob = docDDD & "/" & docMMM & "/" & docYYYY
                                ' getage receives the padded dd/mm/yyyy birth date. Plans 05 and
                                ' 08 below are passed AgeToday as it stands after this call.
                                getage(xdob)
                                pol = StatusCode
                                txtPlan = PlanN
                                txtSA = sum
                                txtPolTerm = polterm
                                txtPPT = xppt
                                txtDOC = xdoc
                                txtFUP = xfup
                                ComboMode = mod1
                                ComboPolicy = pol

                                ' For mode S the FUP argument is ignored: xfup becomes the DOC
                                ' month followed by the current calendar year plus one, so a DOC
                                ' month of 06 gives 06/ then next year.
                                If mod1 = "S" Then
                                    Dim saa As String
                                    Dim yyy As Integer

                                    saa = Mid(xdoc, 4, 2)
                                    yyy = Today.Year
                                    yyy = yyy + 1
                                    xfup = saa & "/" & yyy
                                End If

                                'Here some LA Planss 05
                                If Mid(PlanN, 1, 1) = "0" Then
                                    PlanN = Mid(PlanN, 2, 2)
                                End If

                                ' These are separate Ifs, not ElseIf, but no plan and mode pair
                                ' passes two of them, so at most one routine runs per policy.
                                If PlanN = "05" Or PlanN = "5" Or PlanN = "005" Then
                                    ' Plans 05 and 08 are the only ones passed AgeToday.
                                    Call docalculations05(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup, AgeToday)
                                End If

                                If PlanN = "08" Or PlanN = "8" Or PlanN = "008" Then
                                    Call docalculations08(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup, AgeToday)
                                End If

                                If PlanN = "14" Or PlanN = "014" Or PlanN = "90" Or PlanN = "090" Or PlanN = "91" Or PlanN = "091" Or
                            PlanN = "103" Then
                                    Call docalculations14(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "75" Or PlanN = "075" Or PlanN = "93" Or PlanN = "093" Then
                                    Call docalculations75(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                ' Plan 48 is split by mode: S has its own routine, and every other
                                ' letter shares the plan 88 routine.
                                If (PlanN = "48" Or PlanN = "048") And mod1 = "S" Then
                                    Call docalculations48S(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If (PlanN = "48" Or PlanN = "048") And mod1 <> "S" Then
                                    Call docalculations88(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "88" Or PlanN = "088" Or PlanN = "89" Or PlanN = "089" Then
                                    Call docalculations88(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "123" Or PlanN = "124" Or PlanN = "125" Or PlanN = "126" Then
                                    Call docalculations123To126(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "133" Then
                                    Call docalculations133(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                'Here some LA Planss 102

                                If PlanN = "102" And mod1 = "S" Then
                                    ' Plan 102 reuses the plan 48 routine for mode S and the plan
                                    ' 14 routine for Y, H, Q and M. Any other letter reaches no
                                    ' routine.
                                    Call docalculations48S(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "102" And (mod1 = "Y" Or mod1 = "H" Or mod1 = "Q" Or mod1 = "M") Then
                                    Call docalculations14(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                'Here some LA Planss 111-112-113
                                If PlanN = "111" Then
                                    Call docalculations111(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "112" Then
                                    Call docalculations112(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "113" Then
                                    Call docalculations113(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                'Here some LA Planss 149
                                If PlanN = "149" Then
                                    Call docalculations149(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "106" Or PlanN = "107" Or PlanN = "108" Then
                                    Call docalculations106(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "151" Then
                                    Call docalculations151(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If


                                'Here some LA Planss 154-155-156-157
                                If PlanN = "154" Or PlanN = "155" Or PlanN = "156" Or PlanN = "157" Then
                                    Call docalculations154_155_156_157(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                'Here some LA Planss 159
                                If PlanN = "159" Then
                                    Call docalculations159(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                'Here some LA Planss 162
                                If PlanN = "162" And mod1 = "S" Then
                                    Call docalculations162S(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If
                                If PlanN = "162" And mod1 <> "S" Then
                                    Call docalculations162YHQM(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "164" Or PlanN = "190" Then
                                    Call docalculations164190(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                'Here some LA Planss 165
                                If PlanN = "165" Then
                                    ' Plan 165 is also given the premium and the padded birth
                                    ' date.
                                    Call docalculations165(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup, xModalprm, xdob)
                                End If

                                If PlanN = "167" Then
                                    Call docalculations167(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                'Here some LA Planss 168
                                If PlanN = "168" And mod1 = "S" Then
                                    Call docalculations168S(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "168" And mod1 <> "S" Then
                                    Call docalculations168(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If


                                'Here some LA Planss 169
                                If PlanN = "169" And mod1 <> "S" Then
                                    Call docalculations169(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "169" And mod1 = "S" Then
                                    Call docalculations169S(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If


                                If PlanN = "174" Then
                                    Call docalculations174(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                ' Plan 178 in mode S matches no test and gets no calculation.
                                If PlanN = "178" And mod1 <> "S" Then
                                    Call docalculations178(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup)
                                End If

                                If PlanN = "179" Then
                                    ' Plan 179 also gets the premium.
                                    Call docalculations179(pol, PlanN, polterm, xppt, sum, mod1, xdoc, xfup, xModalprm)
                                End If

                                If PlanN = "805" Or PlanN = "806" Then
                                    ' The raw DOB and DOC text, not the padded copies, is split
                                    ' into the shared 805 fields. They must be filled before
                                    ' CalEntryAge805 runs, since it takes no arguments.
                                    DOBdd805 = Mid(DOB, 1, 2)
                                    DOBmm805 = Mid(DOB, 4, 2)
                                    DOByyyy805 = Mid(DOB, 7, 4)
                                    DOCdd805 = Mid(DOC, 1, 2)
                                    DOCmm805 = Mid(DOC, 4, 2)
                                    DOCyyyy805 = Mid(DOC, 7, 4)
                                    Call CalEntryAge805()
                                    Call docalculations805(pol, xModalprm, polterm, xppt, mod1, xdoc, xfup)
                                End If

                                If PlanN = "808" Then
                                    DOBdd805 = Mid(DOB, 1, 2)
                                    DOBmm805 = Mid(DOB, 4, 2)
                                    DOByyyy805 = Mid(DOB, 7, 4)
                                    DOCdd805 = Mid(DOC, 1, 2)
                                    DOCmm805 = Mid(DOC, 4, 2)
                                    DOCyyyy805 = Mid(DOC, 7, 4)

                                    Call CalEntryAge805()
                                    ' Plan 808 is not passed the FUP text. Plan 809 below gets sum
                                    ' instead, also without FUP.
                                    Call docalculations808(pol, xModalprm, polterm, xppt, mod1, xdoc)
                                End If

                                If PlanN = "809" Then
                                    DOBdd805 = Mid(DOB, 1, 2)
                                    DOBmm805 = Mid(DOB, 4, 2)
                                    DOByyyy805 = Mid(DOB, 7, 4)
                                    DOCdd805 = Mid(DOC, 1, 2)
                                    DOCmm805 = Mid(DOC, 4, 2)
                                    DOCyyyy805 = Mid(DOC, 7, 4)

                                    Call CalEntryAge805()
                                    Call docalculations809(pol, xModalprm, polterm, xppt, mod1, xdoc, sum)
                                End If

                                ' Set even when no test above matched, so an unknown plan code
                                ' ends like a processed one with no routine called.
                                IsProcessed = True

                            End If
                        End If
                    End If

                End If
            End If
        End If

        ' Whatever the flags, the call ends inside this loop, except for plan 113 with a birth
        ' date, which jumps back through the GoTo below.
        Do
            If varIsLaterPolicyCodeItems = False Then
                Do
                    If checkapdisisdbnulldob = False Then
                        If checkisdbnullfotdob = False Then
                            Do
                                If checkanniversaryfup = False Then
                                    Do
                                        ' After a dispatch varIsLaterCode is False and IsProcessed
                                        ' True, so the first round does nothing.
                                        If varIsLaterCode = False And IsProcessed = True Then
                                        Else
                                            If varIsLaterCode = False And IsProcessed = True Then
                                            Else
                                                varIsLaterCode = False
                                                ' The call ends here when nothing was dispatched:
                                                ' status 43, a plan 805 to 809 birth date with a
                                                ' zero part, or plan 113 without a birth date.
                                                Return
                                            End If
                                        End If
                                        ' The right side is always True, so the loop runs a second
                                        ' round, where varIsLaterCode is True and the Else
                                        ' returns.
                                        varIsLaterCode = Not (IsProcessed = False And False)
                                    Loop While varIsLaterCode
                                End If
                                ' Reached only for a policy whose term had run out. Clearing the
                                ' flag and looping sends it into the inner Do and so to the
                                ' Return.
                                checkanniversaryfup = False
                                varIsLaterCode = True
                            Loop While varIsLaterCode
                        End If
                        ' Plan 113 arrives here. The birth and commencement parts and the entry
                        ' age are stored, then it goes back for the dispatch.
                        checkisdbnullfotdob = False
                        DOBdd113 = Mid(DOB, 1, 2)
                        DOBmm113 = Mid(DOB, 4, 2)
                        DOByyyy113 = Mid(DOB, 7, 4)
                        docDD113 = Mid(DOC, 1, 2)
                        docMM113 = Mid(DOC, 4, 2)
                        docYYYY113 = Mid(DOC, 7, 4)
                        ' The padded xdob is not used here; getentryage113 takes the raw DOB and
                        ' DOC parts, already converted to Integers.
                        EntryAge113 = getentryage113(docDD113, docMM113, docYYYY113, DOBdd113, DOBmm113, DOByyyy113)
                        ' IsChecked lets the second pass skip the status, term and birth-date
                        ' filters and the copying of arguments, so the dispatch runs on the locals
                        ' from the first pass.
                        IsChecked = True
                        GoTo DispatchAgain
                    End If
                    ' Reached only when checkapdisisdbnulldob is set. Clearing it and looping
                    ' leads through the inner path to the Return.
                    If IsChecked = True Then
                        Exit Do
                    End If
                    checkapdisisdbnulldob = False
                    varIsLaterCode = True
                Loop While varIsLaterCode
            End If
            ' Reached when a plan 805 to 809 birth date had a zero part. Clearing that flag and
            ' looping takes the same inner path to the Return.
            If IsChecked = True Then
                Exit Do
            End If
            varIsLaterPolicyCodeItems = False
            varIsLaterCode = True
        Loop While varIsLaterCode


    End Sub

End Class
