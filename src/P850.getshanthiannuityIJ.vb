' Looks up four annuity table rates for one policy from the TBPRates tables, adds a rebate that
' depends on the size of isa, and turns each rebated rate into an amount for isa. The method takes
' no parameters and returns nothing. It reads the form's fields (aopt2, isa and the two ages on
' P850) and writes its results back into shared fields: the raw rates, the rebated rates, the
' rebate values, iterm and four annuity amounts. The caller must set aopt2, isa, sage and
' sage_jointlife before calling. Afterwards it reads the amounts, or the raw rates copied into X.
Imports tbdata = Perfect_Agent_Plus.TBPRates
Partial Public Class P850
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in three stages: pick rates by aopt2 and the two ages, pick a rebate band by isa, then
    ''' scale by isa per thousand. Each stage only reads what the one before it wrote into the
    ''' shared fields, so their order cannot change.
    ''' </summary>
    Private Sub getshanthiannuityIJ()
        ' Setting aopt1 to 0 makes the If (aopt1 = 0) test below always pass, so rate selection
        ' runs on every call whatever value aopt1 held before. The field is left at 0 afterwards.
        aopt1 = 0

        ' Convert.ToInt32 throws on a value it cannot convert, so a bad age stops the method here,
        ' before any rate field is changed.
        iage = Convert.ToInt32(P850.sage)
        ' The joint-life age is used in two ways below. Option 7, and the non-monthly part of
        ' option 8, pass it as the term argument. Option 8's monthly rate and all of option 9 use
        ' it only to choose which lookup function to call.
        iage_jointlife = Convert.ToInt32(P850.sage_jointlife)

        If (aopt1 = 0) Then
            ' An aopt2 value other than 7, 8 or 9 matches no Case. ytbp, htbp, qtbp and mtbp then
            ' keep whatever they held before this call, and the rebate and annuity steps below
            ' still run on those old values.
            Select Case aopt2
                Case 7
                    ' Here iterm carries the joint-life age, not a fixed term. For example, a
                    ' joint-life age of 62 is passed as term 62 to all four lookups.
                    iterm = iage_jointlife
                    ' Each mode gets its own plan key, which differs from the others only in the
                    ' fractional suffix (.1, .2, .4, .12). These keys are Doubles, so a suffix
                    ' such as .10 would equal .1 and collide with the first key.
                    dplan_no_y = 8256.1
                    dplan_no_h = 8256.2
                    dplan_no_q = 8256.4
                    dplan_no_m = 8256.12

                    ' All four lookups share iage and iterm and differ only in the plan key, so
                    ' the four modes come from the same age and term row.
                    ytbp = tbdata.dgetSTBP(iage, iterm, dplan_no_y)
                    htbp = tbdata.dgetSTBP(iage, iterm, dplan_no_h)
                    qtbp = tbdata.dgetSTBP(iage, iterm, dplan_no_q)
                    mtbp = tbdata.dgetSTBP(iage, iterm, dplan_no_m)

                Case 8
                    ' Option 8 starts like option 7, with the joint-life age as the term for the
                    ' yearly, half-yearly and quarterly lookups, but it uses its own 9256 plan
                    ' keys.
                    iterm = iage_jointlife
                    dplan_no_y = 9256.1
                    dplan_no_h = 9256.2
                    dplan_no_q = 9256.4
                    dplan_no_m = 9256.12

                    ytbp = tbdata.dgetSTBP(iage, iterm, dplan_no_y)
                    htbp = tbdata.dgetSTBP(iage, iterm, dplan_no_h)
                    qtbp = tbdata.dgetSTBP(iage, iterm, dplan_no_q)
                    ' iterm is reset to 1 only after the three dgetSTBP calls, which need the
                    ' joint-life age as their term. Moving this line up would change those three
                    ' rates. iterm stays 1 after the method returns.
                    iterm = 1
                    ' For the monthly rate, the joint-life age chooses the lookup function instead
                    ' of being passed as an argument. For example, 30 calls dgetSDTBPTZ, 50 calls
                    ' dgetSDTBPFiZ and 85 calls dgetSDTBPEFi. Adding a new age needs a new Case
                    ' here and in option 9.
                    Select Case iage_jointlife
                        Case 30
                            mtbp = tbdata.dgetSDTBPTZ(iage, iterm, dplan_no_m)
                        Case 31
                            mtbp = tbdata.dgetSDTBPTO(iage, iterm, dplan_no_m)
                        Case 32
                            mtbp = tbdata.dgetSDTBPTT(iage, iterm, dplan_no_m)
                        Case 33
                            mtbp = tbdata.dgetSDTBPTTh(iage, iterm, dplan_no_m)
                        Case 34
                            mtbp = tbdata.dgetSDTBPTF(iage, iterm, dplan_no_m)
                        Case 35
                            mtbp = tbdata.dgetSDTBPTFi(iage, iterm, dplan_no_m)
                        Case 36
                            mtbp = tbdata.dgetSDTBPTS(iage, iterm, dplan_no_m)
                        Case 37
                            mtbp = tbdata.dgetSDTBPTSe(iage, iterm, dplan_no_m)
                        Case 38
                            mtbp = tbdata.dgetSDTBPTE(iage, iterm, dplan_no_m)
                        Case 39
                            mtbp = tbdata.dgetSDTBPTN(iage, iterm, dplan_no_m)
                        Case 40
                            mtbp = tbdata.dgetSDTBPFZ(iage, iterm, dplan_no_m)
                        Case 41
                            mtbp = tbdata.dgetSDTBPFO(iage, iterm, dplan_no_m)
                        Case 42
                            mtbp = tbdata.dgetSDTBPFT(iage, iterm, dplan_no_m)
                        Case 43
                            mtbp = tbdata.dgetSDTBPFTh(iage, iterm, dplan_no_m)
                        Case 44
                            mtbp = tbdata.dgetSDTBPFF(iage, iterm, dplan_no_m)
                        Case 45
                            mtbp = tbdata.dgetSDTBPFFi(iage, iterm, dplan_no_m)
                        Case 46
                            mtbp = tbdata.dgetSDTBPFS(iage, iterm, dplan_no_m)
                        Case 47
                            mtbp = tbdata.dgetSDTBPFSe(iage, iterm, dplan_no_m)
                        Case 48
                            mtbp = tbdata.dgetSDTBPFE(iage, iterm, dplan_no_m)
                        Case 49
                            mtbp = tbdata.dgetSDTBPFN(iage, iterm, dplan_no_m)
                        Case 50
                            mtbp = tbdata.dgetSDTBPFiZ(iage, iterm, dplan_no_m)
                        Case 51
                            mtbp = tbdata.dgetSDTBPFiO(iage, iterm, dplan_no_m)
                        Case 52
                            mtbp = tbdata.dgetSDTBPFiT(iage, iterm, dplan_no_m)
                        Case 53
                            mtbp = tbdata.dgetSDTBPFiTh(iage, iterm, dplan_no_m)
                        Case 54
                            mtbp = tbdata.dgetSDTBPFiF(iage, iterm, dplan_no_m)
                        Case 55
                            mtbp = tbdata.dgetSDTBPFiFi(iage, iterm, dplan_no_m)
                        Case 56
                            mtbp = tbdata.dgetSDTBPFiS(iage, iterm, dplan_no_m)
                        Case 57
                            mtbp = tbdata.dgetSDTBPFiSe(iage, iterm, dplan_no_m)
                        Case 58
                            mtbp = tbdata.dgetSDTBPFiE(iage, iterm, dplan_no_m)
                        Case 59
                            mtbp = tbdata.dgetSDTBPFiN(iage, iterm, dplan_no_m)
                        Case 60
                            mtbp = tbdata.dgetSDTBPSZ(iage, iterm, dplan_no_m)
                        Case 61
                            mtbp = tbdata.dgetSDTBPSO(iage, iterm, dplan_no_m)
                        Case 62
                            mtbp = tbdata.dgetSDTBPST(iage, iterm, dplan_no_m)
                        Case 63
                            mtbp = tbdata.dgetSDTBPSTh(iage, iterm, dplan_no_m)
                        Case 64
                            mtbp = tbdata.dgetSDTBPSF(iage, iterm, dplan_no_m)
                        Case 65
                            mtbp = tbdata.dgetSDTBPSFi(iage, iterm, dplan_no_m)
                        Case 66
                            mtbp = tbdata.dgetSDTBPSS(iage, iterm, dplan_no_m)
                        Case 67
                            mtbp = tbdata.dgetSDTBPSSe(iage, iterm, dplan_no_m)
                        Case 68
                            mtbp = tbdata.dgetSDTBPSE(iage, iterm, dplan_no_m)
                        Case 69
                            mtbp = tbdata.dgetSDTBPSN(iage, iterm, dplan_no_m)
                        Case 70
                            mtbp = tbdata.dgetSDTBPSeZ(iage, iterm, dplan_no_m)
                        Case 71
                            mtbp = tbdata.dgetSDTBPSeO(iage, iterm, dplan_no_m)
                        Case 72
                            mtbp = tbdata.dgetSDTBPSeT(iage, iterm, dplan_no_m)
                        Case 73
                            mtbp = tbdata.dgetSDTBPSeTh(iage, iterm, dplan_no_m)
                        Case 74
                            mtbp = tbdata.dgetSDTBPSeF(iage, iterm, dplan_no_m)
                        Case 75
                            mtbp = tbdata.dgetSDTBPSeFi(iage, iterm, dplan_no_m)
                        Case 76
                            mtbp = tbdata.dgetSDTBPSeS(iage, iterm, dplan_no_m)
                        Case 77
                            mtbp = tbdata.dgetSDTBPSeSe(iage, iterm, dplan_no_m)
                        Case 78
                            mtbp = tbdata.dgetSDTBPSeE(iage, iterm, dplan_no_m)
                        Case 79
                            mtbp = tbdata.dgetSDTBPSeN(iage, iterm, dplan_no_m)
                        Case 80
                            mtbp = tbdata.dgetSDTBPEZ(iage, iterm, dplan_no_m)
                        Case 81
                            mtbp = tbdata.dgetSDTBPEO(iage, iterm, dplan_no_m)
                        Case 82
                            mtbp = tbdata.dgetSDTBPET(iage, iterm, dplan_no_m)
                        Case 83
                            mtbp = tbdata.dgetSDTBPETh(iage, iterm, dplan_no_m)
                        Case 84
                            mtbp = tbdata.dgetSDTBPEF(iage, iterm, dplan_no_m)
                        Case 85
                            mtbp = tbdata.dgetSDTBPEFi(iage, iterm, dplan_no_m)
                        ' Outside 30 to 85, only the monthly rate becomes 0; the other three rates
                        ' were already looked up above. The rebate below is still added, so with
                        ' isa of 800,000 the monthly rebated rate is 1.3 and the monthly amount is
                        ' 1.3 × 800 = 1040.
                        Case Else
                            mtbp = 0

                    End Select


                Case 9
                    ' Option 9 sets iterm to 1 before any lookup, so none of its four rates
                    ' depends on the joint-life age through the term argument.
                    iterm = 1
                    ' Option 9 uses its own 10256 plan keys with the same four suffixes, so its
                    ' rates come from different entries than options 7 and 8 even for the same
                    ' function and age.
                    dplan_no_y = 10256.1
                    dplan_no_h = 10256.2
                    dplan_no_q = 10256.4
                    dplan_no_m = 10256.12

                    ' A joint-life age outside 30 to 85 gives all four rates as 0, as option 8
                    ' does for the monthly rate.
                    Select Case iage_jointlife
                        ' All four modes go through the same per-age function, and only the plan
                        ' key changes between the calls. For a joint-life age of 30, dgetSDTBPTZ
                        ' is called four times, with keys 10256.1, 10256.2, 10256.4 and 10256.12.
                        Case 30
                            ytbp = tbdata.dgetSDTBPTZ(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPTZ(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPTZ(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPTZ(iage, iterm, dplan_no_m)
                        Case 31
                            ytbp = tbdata.dgetSDTBPTO(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPTO(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPTO(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPTO(iage, iterm, dplan_no_m)
                        Case 32
                            ytbp = tbdata.dgetSDTBPTT(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPTT(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPTT(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPTT(iage, iterm, dplan_no_m)
                        Case 33
                            ytbp = tbdata.dgetSDTBPTTh(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPTTh(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPTTh(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPTTh(iage, iterm, dplan_no_m)
                        Case 34
                            ytbp = tbdata.dgetSDTBPTF(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPTF(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPTF(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPTF(iage, iterm, dplan_no_m)
                        Case 35
                            ytbp = tbdata.dgetSDTBPTFi(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPTFi(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPTFi(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPTFi(iage, iterm, dplan_no_m)
                        Case 36
                            ytbp = tbdata.dgetSDTBPTS(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPTS(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPTS(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPTS(iage, iterm, dplan_no_m)
                        Case 37
                            ytbp = tbdata.dgetSDTBPTSe(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPTSe(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPTSe(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPTSe(iage, iterm, dplan_no_m)
                        Case 38
                            ytbp = tbdata.dgetSDTBPTE(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPTE(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPTE(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPTE(iage, iterm, dplan_no_m)
                        Case 39
                            ytbp = tbdata.dgetSDTBPTN(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPTN(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPTN(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPTN(iage, iterm, dplan_no_m)
                        Case 40
                            ytbp = tbdata.dgetSDTBPFZ(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFZ(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFZ(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFZ(iage, iterm, dplan_no_m)
                        Case 41
                            ytbp = tbdata.dgetSDTBPFO(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFO(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFO(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFO(iage, iterm, dplan_no_m)
                        Case 42
                            ytbp = tbdata.dgetSDTBPFT(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFT(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFT(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFT(iage, iterm, dplan_no_m)
                        Case 43
                            ytbp = tbdata.dgetSDTBPFTh(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFTh(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFTh(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFTh(iage, iterm, dplan_no_m)
                        Case 44
                            ytbp = tbdata.dgetSDTBPFF(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFF(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFF(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFF(iage, iterm, dplan_no_m)
                        Case 45
                            ytbp = tbdata.dgetSDTBPFFi(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFFi(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFFi(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFFi(iage, iterm, dplan_no_m)
                        Case 46
                            ytbp = tbdata.dgetSDTBPFS(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFS(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFS(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFS(iage, iterm, dplan_no_m)
                        Case 47
                            ytbp = tbdata.dgetSDTBPFSe(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFSe(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFSe(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFSe(iage, iterm, dplan_no_m)
                        Case 48
                            ytbp = tbdata.dgetSDTBPFE(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFE(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFE(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFE(iage, iterm, dplan_no_m)
                        Case 49
                            ytbp = tbdata.dgetSDTBPFN(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFN(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFN(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFN(iage, iterm, dplan_no_m)
                        Case 50
                            ytbp = tbdata.dgetSDTBPFiZ(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFiZ(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFiZ(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFiZ(iage, iterm, dplan_no_m)
                        Case 51
                            ytbp = tbdata.dgetSDTBPFiO(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFiO(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFiO(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFiO(iage, iterm, dplan_no_m)
                        Case 52
                            ytbp = tbdata.dgetSDTBPFiT(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFiT(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFiT(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFiT(iage, iterm, dplan_no_m)
                        Case 53
                            ytbp = tbdata.dgetSDTBPFiTh(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFiTh(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFiTh(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFiTh(iage, iterm, dplan_no_m)
                        Case 54
                            ytbp = tbdata.dgetSDTBPFiF(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFiF(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFiF(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFiF(iage, iterm, dplan_no_m)
                        Case 55
                            ytbp = tbdata.dgetSDTBPFiFi(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFiFi(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFiFi(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFiFi(iage, iterm, dplan_no_m)
                        Case 56
                            ytbp = tbdata.dgetSDTBPFiS(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFiS(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFiS(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFiS(iage, iterm, dplan_no_m)
                        Case 57
                            ytbp = tbdata.dgetSDTBPFiSe(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFiSe(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFiSe(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFiSe(iage, iterm, dplan_no_m)
                        Case 58
                            ytbp = tbdata.dgetSDTBPFiE(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFiE(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFiE(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFiE(iage, iterm, dplan_no_m)
                        Case 59
                            ytbp = tbdata.dgetSDTBPFiN(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPFiN(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPFiN(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPFiN(iage, iterm, dplan_no_m)
                        Case 60
                            ytbp = tbdata.dgetSDTBPSZ(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSZ(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSZ(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSZ(iage, iterm, dplan_no_m)
                        Case 61
                            ytbp = tbdata.dgetSDTBPSO(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSO(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSO(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSO(iage, iterm, dplan_no_m)
                        Case 62
                            ytbp = tbdata.dgetSDTBPST(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPST(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPST(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPST(iage, iterm, dplan_no_m)
                        Case 63
                            ytbp = tbdata.dgetSDTBPSTh(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSTh(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSTh(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSTh(iage, iterm, dplan_no_m)
                        Case 64
                            ytbp = tbdata.dgetSDTBPSF(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSF(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSF(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSF(iage, iterm, dplan_no_m)
                        Case 65
                            ytbp = tbdata.dgetSDTBPSFi(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSFi(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSFi(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSFi(iage, iterm, dplan_no_m)
                        Case 66
                            ytbp = tbdata.dgetSDTBPSS(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSS(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSS(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSS(iage, iterm, dplan_no_m)
                        Case 67
                            ytbp = tbdata.dgetSDTBPSSe(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSSe(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSSe(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSSe(iage, iterm, dplan_no_m)
                        Case 68
                            ytbp = tbdata.dgetSDTBPSE(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSE(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSE(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSE(iage, iterm, dplan_no_m)
                        Case 69
                            ytbp = tbdata.dgetSDTBPSN(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSN(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSN(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSN(iage, iterm, dplan_no_m)
                        Case 70
                            ytbp = tbdata.dgetSDTBPSeZ(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSeZ(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSeZ(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSeZ(iage, iterm, dplan_no_m)
                        Case 71
                            ytbp = tbdata.dgetSDTBPSeO(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSeO(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSeO(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSeO(iage, iterm, dplan_no_m)
                        Case 72
                            ytbp = tbdata.dgetSDTBPSeT(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSeT(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSeT(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSeT(iage, iterm, dplan_no_m)
                        Case 73
                            ytbp = tbdata.dgetSDTBPSeTh(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSeTh(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSeTh(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSeTh(iage, iterm, dplan_no_m)
                        Case 74
                            ytbp = tbdata.dgetSDTBPSeF(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSeF(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSeF(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSeF(iage, iterm, dplan_no_m)
                        Case 75
                            ytbp = tbdata.dgetSDTBPSeFi(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSeFi(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSeFi(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSeFi(iage, iterm, dplan_no_m)
                        Case 76
                            ytbp = tbdata.dgetSDTBPSeS(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSeS(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSeS(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSeS(iage, iterm, dplan_no_m)
                        Case 77
                            ytbp = tbdata.dgetSDTBPSeSe(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSeSe(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSeSe(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSeSe(iage, iterm, dplan_no_m)
                        Case 78
                            ytbp = tbdata.dgetSDTBPSeE(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSeE(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSeE(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSeE(iage, iterm, dplan_no_m)
                        Case 79
                            ytbp = tbdata.dgetSDTBPSeN(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPSeN(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPSeN(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPSeN(iage, iterm, dplan_no_m)
                        Case 80
                            ytbp = tbdata.dgetSDTBPEZ(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPEZ(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPEZ(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPEZ(iage, iterm, dplan_no_m)
                        Case 81
                            ytbp = tbdata.dgetSDTBPEO(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPEO(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPEO(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPEO(iage, iterm, dplan_no_m)
                        Case 82
                            ytbp = tbdata.dgetSDTBPET(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPET(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPET(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPET(iage, iterm, dplan_no_m)
                        Case 83
                            ytbp = tbdata.dgetSDTBPETh(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPETh(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPETh(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPETh(iage, iterm, dplan_no_m)
                        Case 84
                            ytbp = tbdata.dgetSDTBPEF(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPEF(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPEF(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPEF(iage, iterm, dplan_no_m)
                        Case 85
                            ytbp = tbdata.dgetSDTBPEFi(iage, iterm, dplan_no_y)
                            htbp = tbdata.dgetSDTBPEFi(iage, iterm, dplan_no_h)
                            qtbp = tbdata.dgetSDTBPEFi(iage, iterm, dplan_no_q)
                            mtbp = tbdata.dgetSDTBPEFi(iage, iterm, dplan_no_m)
                        Case Else
                            ytbp = 0
                            htbp = 0
                            qtbp = 0
                            mtbp = 0


                    End Select


            End Select

        End If

        ' A local holding the monthly rate plus its rebate before it is copied to mrebatetbp. Each
        ' branch assigns it before use, either inside the branch or after the inner If.
        Dim rebatetotal As Double

        ' Bands are tested from smallest to largest. Each includes its lower bound and excludes
        ' its upper, so isa of exactly 1,000,000 falls in the second band, and 999,999 in this
        ' first one.
        If isa >= 500000 AndAlso isa < 1000000 Then
            ' rebate1 is reused for all four modes, each value overwriting the one before once it
            ' has been added. After this branch the field holds 1.3, the monthly rebate.
            rebate1 = 1.5
            yrebatetbp = ytbp + rebate1
            rebate1 = 1.4
            hrebatetbp = htbp + rebate1
            rebate1 = 1.35
            qrebatetbp = qtbp + rebate1
            rebate1 = 1.3
            ' The monthly rebate is added through rebatetotal rather than straight into
            ' mrebatetbp. The result is the same, for example 4.0 + 1.3 = 5.3.
            rebatetotal = rebate1 + mtbp
            mrebatetbp = rebatetotal

        ElseIf isa >= 1000000 AndAlso isa < 2500000 Then
            ' The second band adds 2.1, 2.0, 1.95 and 1.9 to the yearly, half-yearly, quarterly
            ' and monthly rates. rebate2 ends holding 1.9.
            rebate2 = 2.1
            yrebatetbp = ytbp + rebate2
            rebate2 = 2.0
            hrebatetbp = htbp + rebate2
            rebate2 = 1.95
            qrebatetbp = qtbp + rebate2
            rebate2 = 1.9
            rebatetotal = rebate2 + mtbp
            mrebatetbp = rebatetotal

        ElseIf isa >= 2500000 AndAlso isa < 5000000 Then
            ' The third band covers 2,500,000 up to but not including 5,000,000, and rebate3 ends
            ' holding the monthly 2.25.
            rebate3 = 2.45
            yrebatetbp = ytbp + rebate3
            rebate3 = 2.35
            hrebatetbp = htbp + rebate3
            rebate3 = 2.3
            qrebatetbp = qtbp + rebate3
            rebate3 = 2.25
            rebatetotal = rebate3 + mtbp
            mrebatetbp = rebatetotal

        Else
            ' The two top bands and the no-rebate case share this inner If. Each of the three sets
            ' only rebate4 for the monthly mode, and the monthly addition after the inner If uses
            ' it for all three.
            If isa >= 5000000 AndAlso isa < 10000000 Then
                rebate4 = 2.6
                yrebatetbp = ytbp + rebate4
                rebate4 = 2.5
                hrebatetbp = htbp + rebate4
                rebate4 = 2.45
                qrebatetbp = qtbp + rebate4
                ' This value is not added here. It is the rebate that the monthly step after the
                ' inner If adds to mtbp.
                rebate4 = 2.4
            ElseIf isa >= 10000000 Then
                rebate4 = 2.7
                yrebatetbp = ytbp + rebate4
                rebate4 = 2.6
                hrebatetbp = htbp + rebate4
                rebate4 = 2.55
                qrebatetbp = qtbp + rebate4
                rebate4 = 2.5
            Else
                ' Reached when isa is below 500,000, negative values included. rebate4 of 0 makes
                ' the monthly step after the inner If leave mtbp unchanged, so all four rebated
                ' rates equal the table rates.
                rebate4 = 0
                yrebatetbp = ytbp
                hrebatetbp = htbp
                qrebatetbp = qtbp
                rebatetotal = mtbp
                mrebatetbp = rebatetotal
                ' The same four products are computed again after the outer If from the same
                ' rebated rates, so the final amounts equal these.
                annuityyly = yrebatetbp * (isa / 1000)
                annuityhly = hrebatetbp * (isa / 1000)
                annuityqly = qrebatetbp * (isa / 1000)
                annuityecs = mrebatetbp * (isa / 1000)
            End If
            ' This runs for all three inner branches. For example, isa of 6,000,000 with mtbp of
            ' 4.0 gives 4.0 + 2.4 = 6.4, and isa below 500,000 gives just 4.0.
            rebatetotal = rebate4 + mtbp
            mrebatetbp = rebatetotal
        End If

        ' Each rebated rate is taken per thousand of isa. VB's / operator divides as floating
        ' point, so isa of 1,250,500 gives a factor of 1250.5 with no truncation. For example, isa
        ' of 1,200,000 and ytbp of 50 give a yearly rate of 52.1 and an amount of 52.1 × 1200 =
        ' 62,520.
        annuityyly = yrebatetbp * (isa / 1000)
        annuityhly = hrebatetbp * (isa / 1000)
        annuityqly = qrebatetbp * (isa / 1000)
        annuityecs = mrebatetbp * (isa / 1000)

        ' X receives the table rates before any rebate. With ytbp of 50 in the second band, 50 is
        ' stored here while yrebatetbp is 52.1. A rate that was not set because aopt2 matched no
        ' option is copied as it stands.
        X.TB850_Y = ytbp
        X.TB850_H = htbp
        X.TB850_Q = qtbp
        X.TB850_M = mtbp

    End Sub
End Class
