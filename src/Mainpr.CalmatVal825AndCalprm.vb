' Computes plan premiums and a year-by-year maturity projection from the form's inputs, writing
' results back into the form's controls and into shared fields. CalmatVal825 builds an age-indexed
' rate table, grows a fund each policy year at the loyalty-addition rate, writes every year to a
' working sheet and then fills a grid. The Calprm routines turn a tabular rate per thousand into a
' per-instalment premium after mode and sum-assured adjustments; each reads TPrate only after a
' rate lookup call. The two calmortcharge routines run a one-row lookup by age over OleDb and
' leave the value in MC or MR811.
Imports System.Data.OleDb

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Projects the maturity amount year by year and stores it in txtMatAmt and m.plan165mat. The
    ''' amount in txtBonusRate drives the minimum check, the premiums and the sum assured (250 times
    ''' it).
    ''' </summary>
    Private Sub CalmatVal825(ByVal minpolterm)
        ' ReDim gives a fresh zeroed table on every call, so only ages 18 to 74 carry a rate and
        ' any other index reads 0. The loop indexes it by txtNBD plus years elapsed.
        ReDim Mrate(101)

        Mrate(18) = 1.15
        Mrate(19) = 1.2
        Mrate(20) = 1.25
        Mrate(21) = 1.29
        Mrate(22) = 1.33
        Mrate(23) = 1.36
        Mrate(24) = 1.39
        Mrate(25) = 1.42
        Mrate(26) = 1.43
        Mrate(27) = 1.45
        Mrate(28) = 1.46
        Mrate(29) = 1.46
        Mrate(30) = 1.46
        Mrate(31) = 1.46
        Mrate(32) = 1.5
        Mrate(33) = 1.56
        Mrate(34) = 1.64
        Mrate(35) = 1.73
        Mrate(36) = 1.85
        Mrate(37) = 1.99
        Mrate(38) = 2.15
        Mrate(39) = 2.33
        Mrate(40) = 2.57
        Mrate(41) = 2.81
        Mrate(42) = 3.02
        Mrate(43) = 3.25
        Mrate(44) = 3.54
        Mrate(45) = 3.89
        Mrate(46) = 4.3
        Mrate(47) = 4.77
        Mrate(48) = 5.3
        Mrate(49) = 5.9
        Mrate(50) = 6.56
        Mrate(51) = 7.27
        Mrate(52) = 8.05
        Mrate(53) = 8.9
        Mrate(54) = 9.8
        Mrate(55) = 10.76
        Mrate(56) = 11.79
        Mrate(57) = 12.87
        Mrate(58) = 13.78
        Mrate(59) = 14.94
        Mrate(60) = 16.34
        Mrate(61) = 17.99
        Mrate(62) = 19.88
        Mrate(63) = 22.01
        Mrate(64) = 24.39
        Mrate(65) = 27.02
        Mrate(66) = 28.4
        Mrate(67) = 32.02
        Mrate(68) = 36.03
        Mrate(69) = 40.47
        Mrate(70) = 45.37
        Mrate(71) = 50.78
        Mrate(72) = 56.74
        Mrate(73) = 63.3
        Mrate(74) = 70.51

        Dim DeathServiceCharge, DSC As Double
        Dim Jcount As Integer = 0
        Dim mat As Double = 0
        Dim FirstYearPrm, secondyearprm, MBC, TE, TMBC, DEC, EBP, BCE, BP, LA As Double
        Dim BC, sum, sumistyr As Double
        Dim FinalMatOfPolTer As Double
        Dim DBF As Double
        Dim MatAmt As Double

        DBF = 250
        TE = Val(txtBonusRate.Text) * 250
        MatAmt = 0
        BCE = 0
        BC = 0
        EBP = 0
        sum = 0
        FinalMatOfPolTer = 0

        'monthly premium less than 250
        If Val(txtNBD.Text) < 50 Then
            FirstYearPrm = 250
        Else
            FirstYearPrm = 400
        End If


        ' The minimum is 250 below age 50 in txtNBD and 400 otherwise; falling short only shows a
        ' message and puts the minimum in txtPrm, and the calculation still goes on.
        If Val(txtBonusRate.Text) < FirstYearPrm Then
            MsgBox("Monthly premium less than the minimum", MsgBoxStyle.Information, m.strCompany)
            txtPrm.Text = FirstYearPrm
        End If
        If txtLArate.Text <> "" Then
            ' BP is always the annual total after the mode rebate, while secondyearprm is the
            ' per-instalment amount. Example: 1000 yearly gives 11760 (2% off); half-yearly gives
            ' 5940 per instalment and BP 11880. An unlisted mode leaves both at 0.
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                secondyearprm = Val(txtBonusRate.Text) * 12
                secondyearprm = secondyearprm - secondyearprm * 2 / 100
                BP = secondyearprm
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                secondyearprm = Val(txtBonusRate.Text) * 12
                secondyearprm = secondyearprm - secondyearprm * 1 / 100
                secondyearprm = secondyearprm / 2
                BP = secondyearprm * 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                secondyearprm = Val(txtBonusRate.Text) * 12
                secondyearprm = secondyearprm / 4
                BP = secondyearprm * 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                secondyearprm = Val(txtBonusRate.Text) * 12
                secondyearprm = secondyearprm / 12
                BP = secondyearprm * 12
            End If
            txtPrm.Text = secondyearprm
            txtSA.Text = Val(txtBonusRate.Text) * 250
            ' Caps the base at 5,000,000 and rounds down to a multiple of 5000. Example: 1,237,500
            ' becomes 1,235,000 and MBC 1235.
            If txtSA.Text <= 5000000 Then
                TMBC = Val(txtSA.Text)
            Else
                TMBC = 5000000
            End If
            TMBC = TMBC - (TMBC Mod 5000)
            MBC = TMBC / 1000

            LA = Val(txtLArate.Text) / 100

            'Death Service charge
            DeathServiceCharge = 0
            ' CalculateGuaranteedMatAmount is called before GMArate is read, for the full term
            ' here. The value put in txtMatAmt is replaced after the loop.
            CalculateGuaranteedMatAmount(Val(txtNBD.Text), Val(ComboPolTerm.Text))
            DeathServiceCharge = Val(txtBonusRate.Text) * GMArate * 10 / 1000
            txtMatAmt.Text = DeathServiceCharge

            'lifee table has to be shown here as per refference rate
            Dim POLT As Integer
            POLT = 0
            LA = Val(txtLArate.Text) / 100
            If Val(txtLArate.Text) <> 0 Then


                'Code metioned in case of seperate table for the benefit of the policyholder

                Do Until POLT >= Val(ComboPolTerm.Text)
                    POLT = POLT + 1

                    CalculateGuaranteedMatAmount(Val(txtNBD.Text), POLT)
                    DSC = GMArate * Val(txtBonusRate.Text) * 10 / 1000


                    ' Jcount starts at 0, so year 1 uses the entry-age rate and each later year
                    ' moves one age up.
                    BC = Mrate(Val(txtNBD.Text) + Jcount)
                    BCE = BP * (POLT - 1)

                    ' DBF is 0 before year 10, 25% of DSC in year 10 and 30% of DSC after it.
                    If POLT <> 10 Then
                        If POLT > 10 Then
                            DBF = DSC * 300 / 1000
                        Else
                            DBF = 0
                        End If
                    Else
                        DBF = DSC * 250 / 1000
                    End If
                    ' The charge is the rate per thousand on the amount at risk: TE plus premiums
                    ' already paid minus last year's fund (DEC stays 0 here). Example: 1000 yearly
                    ' at age 30 gives TE 250000, so year 1 charges round(1.46*250000/1000) = 365.
                    ' A fund above that amount would make it negative, so it is clipped to 0.
                    sumistyr = Math.Round(BC * (TE + BCE + DEC - EBP) / 1000)
                    If sumistyr < 0 Then sumistyr = 0
                    ' Adds the year's premium, takes off the charge and grows the whole fund by
                    ' LA. Example, LA rate 6: (0+11760-365)*1.06 = 12078.7 after year 1. Year 2
                    ' charges 365 on 249681.3 and ends at (12078.7+11760-365)*1.06 = 24882.12.
                    sum = sum + BP - sumistyr + DEC
                    sum = sum * (1 + LA)
                    FinalMatOfPolTer = sum
                    ' The sheet's amount-at-risk column adds DBF, which the charge above does not
                    ' include.
                    WriteToPlan165WorkingSheetNEW(m.CSRNO, POLT, EBP, BP, TE, DBF, BCE, TE + BCE + DBF - EBP, _
                                                  BC, sumistyr, FinalMatOfPolTer, Val(ComboPolTerm.Text), LA, Val(txtSA.Text) / 1000)
                    ' EBP carries this year's fund into next year's amount at risk.
                    EBP = FinalMatOfPolTer
                    MatAmt = FinalMatOfPolTer
                    Jcount = Jcount + 1
                Loop
            Else

                ' With a zero or non-numeric LA rate there is no fund: each year records only DSC.
                ' BC, BCE and sumistyr stay 0, and DBF keeps its opening 250.
                Do Until POLT >= Val(ComboPolTerm.Text)

                    POLT = POLT + 1
                    CalculateGuaranteedMatAmount(Val(txtNBD.Text), POLT)
                    DSC = GMArate * Val(txtBonusRate.Text) * 10 / 1000
                    WriteToPlan165WorkingSheetNEW(m.CSRNO, POLT, EBP, BP, TE, DBF, BCE, TE + BCE + DBF - EBP, _
                                                     BC, sumistyr, DSC, Val(ComboPolTerm.Text), LA, Val(txtSA.Text) / 1000)
                    EBP = DSC
                    MatAmt = DSC
                    Jcount = Jcount + 1
                Loop
            End If
            ' A zero rate reports the last year's DSC; otherwise the fund is rounded to whole
            ' units. If the term is 0 or less neither loop runs, so the reported value is 0.
            If Val(txtLArate.Text) <= 0 Then
                txtMatAmt.Text = DSC
            Else
                txtMatAmt.Text = Math.Round(MatAmt, 0)
            End If

            FillGrid165(Val(txtBonusRate.Text))
        Else
            MsgBox("Pl. Enter Loyalty Addition Rate. It should be in the range of 5-9. This is the return (Yield) on savings portion of premium one should expect from LIC.", MsgBoxStyle.Information, m.strCompany)
            txtLArate.Focus()
        End If
        ' Runs on both branches, so an empty LA rate copies whatever txtMatAmt already holds.
        m.plan165mat = txtMatAmt.Text
    End Sub
    ''' <summary>
    ''' Opens its own connection from m.strConnXLDB for each call. Passing xage through Val keeps
    ''' the appended value numeric.
    ''' </summary>
    Private Sub calmortcharge(ByVal xage)
        Dim qstr2 As String = "select LC from mortrates193 where age =" & Val(xage)

        Dim SecondOleDbConn As New OleDbConnection(m.strConnXLDB)
        If SecondOleDbConn.State = ConnectionState.Closed Then SecondOleDbConn.Open()
        Dim myOleDbCommand As New OleDbCommand(qstr2, SecondOleDbConn)
        Dim myOleDbDataReader As OleDbDataReader = myOleDbCommand.ExecuteReader()
        ' Read moves to the first row, and HasRows guards the read. When no row matches, MC keeps
        ' its previous value.
        myOleDbDataReader.Read()
        If myOleDbDataReader.HasRows Then
            MC = myOleDbDataReader.Item("LC")
        End If

        SecondOleDbConn.Close()
        SecondOleDbConn.Dispose()
        SecondOleDbConn = Nothing
        myOleDbCommand.Dispose()
        myOleDbCommand = Nothing
    End Sub
    ''' <summary>
    ''' Same one-row pattern as calmortcharge, against the 811 table and setting MR811; no match
    ''' leaves MR811 unchanged.
    ''' </summary>
    Private Sub calmortcharge811(ByVal xage)
        Dim qstr2 As String = "select mortrate811 from mortrates811 where age =" & Val(xage)

        Dim SecondOleDbConn As New OleDbConnection(m.strConnXLDB)
        If SecondOleDbConn.State = ConnectionState.Closed Then SecondOleDbConn.Open()
        Dim myOleDbCommand As New OleDbCommand(qstr2, SecondOleDbConn)
        Dim myOleDbDataReader As OleDbDataReader = myOleDbCommand.ExecuteReader()
        myOleDbDataReader.Read()
        If myOleDbDataReader.HasRows Then
            MR811 = myOleDbDataReader.Item("mortrate811")
        End If

        SecondOleDbConn.Close()
        SecondOleDbConn.Dispose()
        SecondOleDbConn = Nothing
        myOleDbCommand.Dispose()
        myOleDbCommand = Nothing
    End Sub

    ''' <summary>
    ''' Premium for the plan in txtPlanCode: rate per thousand from TPratesNew, reduced by a mode
    ''' percentage and a sum-assured rebate, scaled to the sum assured, divided by instalments per
    ''' year and, for 817 only, reduced by a banded deduction.
    ''' </summary>
    Private Sub Calprm()
        Dim isAgeMoreThanFifty As Boolean = False

        Dim SXPOLTERM, SXPPT, SXAGE As Integer
        Dim SXSA As Double
        Dim SXPLAN As String

        ' The term and paying-term combos are assigned to Integer fields, so their text must
        ' convert to whole numbers.
        SXPLAN = Me.txtPlanCode.Text
        SXPOLTERM = Me.ComboPolTerm.Text
        SXPPT = Me.ComboPPT.Text
        Dim SXM As String
        SXM = Me.ComboMode.Text


        Dim AF As Integer
        Dim PREMIUM, EXTRA_LOAD, GMA_RISK_RATE, DEATH_SURVIVAL_RISK_RATE As Double
        SXAGE = 0
        ' Plan 91 caps the sum assured at 1,000,000 in the text box itself before the value is
        ' read.
        If SXPLAN = "91" Then
            If Val(txtSA.Text) > 1000000 Then
                txtSA.Text = "1000000"
            End If
        End If
        SXSA = Val(txtSA.Text)

        PREMIUM = 0
        ' Only these plans take age from txtNBD and plan 89 from txtEntryAge. Every other plan
        ' looks up its rate with age 0.
        If SXPLAN = "817" Or SXPLAN = "14" Or SXPLAN = "814" Or SXPLAN = "149" Or SXPLAN = "90" Or SXPLAN = "91" Or SXPLAN = "88" Or SXPLAN = "133" Or SXPLAN = "48" Or SXPLAN = "103" Then
            SXAGE = Val(txtNBD.Text)
        End If

        If SXPLAN = "89" Then
            SXAGE = Val(txtEntryAge.Text)
        End If
        'for 89

        If SXPLAN = "89" Then
            isAgeMoreThanFifty = (SXAGE > 50)
        End If
        If Not isAgeMoreThanFifty Then
            TPrate = TPrates.TPRateTables.TPratesNew(SXPLAN, SXPOLTERM, SXPPT, SXAGE)

            AF = 0
            ' AF is the number of instalments per year. Yearly and single both give 1; a mode
            ' outside these letters leaves 0.
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                AF = 1

            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                AF = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                AF = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
                AF = 4
            ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
                AF = 12
            End If

            EXTRA_LOAD = 0
            ' EXTRA_LOAD is a percentage taken off the table rate: 3 yearly and 1.5 half-yearly. A
            ' mode starting "Mon" gives -5, which adds 5%, and any other mode gives 0. Plan 814
            ' below uses 2 and 1.
            If SXPLAN = "14" Or SXPLAN = "817" Or SXPLAN = "014" Or SXPLAN = "90" Or SXPLAN = "090" Or SXPLAN = "91" Or SXPLAN = "88" Or SXPLAN = "133" Or SXPLAN = "48" Or SXPLAN = "89" Or SXPLAN = "089" Or SXPLAN = "103" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    EXTRA_LOAD = 3
                Else
                    If Not (Mid(ComboMode.Text, 1, 1) = "H") Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            EXTRA_LOAD = -5
                        Else
                            EXTRA_LOAD = 0
                        End If
                    Else
                        EXTRA_LOAD = 1.5
                    End If
                End If
            End If
            If SXPLAN = "814" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    EXTRA_LOAD = 2
                Else
                    If Not (Mid(ComboMode.Text, 1, 1) = "H") Then
                        If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                            EXTRA_LOAD = -5
                        Else
                            EXTRA_LOAD = 0
                        End If
                    Else
                        EXTRA_LOAD = 1
                    End If
                End If
            End If
            'added on 9/7/08
            GMA_RISK_RATE = 0
            ' GMA_RISK_RATE is taken off per thousand. For 814 it is 2 from 200000 to 495000 and 3
            ' above. For other plans it is 1 from 55000 to 100000 and 2 above. Single mode and
            ' smaller sums give 0.
            If SXPLAN = "814" Then
                If SXM = "Single" Then
                    GMA_RISK_RATE = 0
                ElseIf SXSA >= 200000 Then
                    If SXSA >= 200000 And SXSA <= 495000 Then
                        GMA_RISK_RATE = 2
                    Else
                        GMA_RISK_RATE = 3
                    End If
                Else
                    GMA_RISK_RATE = 0
                End If

            Else
                If SXM = "Single" Then
                    GMA_RISK_RATE = 0
                ElseIf SXSA >= 55000 Then
                    If SXSA >= 55000 And SXSA <= 100000 Then
                        GMA_RISK_RATE = 1
                    Else
                        GMA_RISK_RATE = 2
                    End If
                Else
                    GMA_RISK_RATE = 0
                End If
            End If
            'ended here 9/7/08
            DEATH_SURVIVAL_RISK_RATE = 0
            'earlier it was : supposed added on account of demand not on deduction of risk.its my guess
            '(100 + DEATH_SURVIVAL_RISK_RATE + EXTRA_LOAD)% - % of the TP which is missing will be deducted.
            'since death and survival is not taught to students , so, rates are taken as zero so as to give no meaning to be deduced from TP rate.
            If SXPLAN = "817" Then
                ' Bands leave gaps, e.g. 96000 to 99999 matches none and keeps 0. This amount is
                ' subtracted from each instalment after the division by AF.
                If SXSA >= 50000 And SXSA <= 95000 Then
                    DEATH_SURVIVAL_RISK_RATE = SXSA / 1000 * 0
                End If
                If SXSA >= 100000 And SXSA <= 195000 Then
                    DEATH_SURVIVAL_RISK_RATE = SXSA / 1000 * 18
                End If
                If SXSA >= 200000 And SXSA <= 295000 Then
                    DEATH_SURVIVAL_RISK_RATE = SXSA / 1000 * 25
                End If
                If SXSA >= 300000 And SXSA <= 9999995000 Then
                    DEATH_SURVIVAL_RISK_RATE = SXSA / 1000 * 30
                End If
            End If

            ' Example: TPrate 50, sum assured 100000, plan 14. Yearly: (50-1.5-1)*100 = 4750.
            ' Monthly: (50+2.5-1)*100/12 = 429.17, shown as 429.
            PREMIUM = (TPrate - TPrate * EXTRA_LOAD / 100 - GMA_RISK_RATE) * SXSA / 1000
            PREMIUM = PREMIUM / AF - (DEATH_SURVIVAL_RISK_RATE)
            PREMIUM = Math.Round(PREMIUM)
            txtPrm.Text = PREMIUM
        End If
        ' The loop clears its own flag, so it shows the message at most once, in the only case
        ' where no premium was calculated.
        Do While isAgeMoreThanFifty
            isAgeMoreThanFifty = False : MsgBox("Jt. Life Plan cannot be allowed for age more than 50.", MsgBoxStyle.Information, m.strCompany)
        Loop
    End Sub
    ''' <summary>
    ''' Premium for plan 2: same formula as Calprm without a deduction per instalment, and with age
    ''' from txtNBD passed to FindTP_rate. FindTP_rate is called before TPrate is read.
    ''' </summary>
    Private Sub Calprm002()
        Dim SXPOLTERM, SXPPT, SXAGE, Xplan As Integer
        Dim SXSA As Double
        Dim SXPLAN As String
        Dim AF As Integer
        Dim PREMIUM, EXTRA_LOAD, GMA_RISK_RATE As Double
        SXPLAN = Me.txtPlanCode.Text
        SXPOLTERM = Me.ComboPolTerm.Text
        SXPPT = Me.ComboPPT.Text
        Dim SXM As String
        SXM = Me.ComboMode.Text


        Xplan = 0
        ' Raises the sum assured to at least 50000 in the text box. Values from 50000 to 54999
        ' still fall under the 55000 rebate threshold.
        If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        SXSA = Val(txtSA.Text)

        PREMIUM = 0
        If SXPLAN = "2" Then
            Xplan = Val(txtNBD.Text)
        End If
        AF = 0

        'this  subroutine is lic table rates
        FindTP_rate(txtPlanCode.Text, 0, 0, Xplan)

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            AF = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            AF = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            AF = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            AF = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            AF = 12
        End If

        EXTRA_LOAD = 0
        If SXPLAN = "2" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                EXTRA_LOAD = 3
            Else
                If Not (Mid(ComboMode.Text, 1, 1) = "H") Then
                    If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                        EXTRA_LOAD = -5
                    Else
                        EXTRA_LOAD = 0
                    End If
                Else
                    EXTRA_LOAD = 1.5
                End If
            End If
        End If

        GMA_RISK_RATE = 0
        ' Single is detected by its first letter here, where Calprm matches the whole word
        ' "Single".
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            GMA_RISK_RATE = 0
        ElseIf SXSA >= 55000 Then
            If SXSA >= 55000 And SXSA <= 100000 Then
                GMA_RISK_RATE = 1
            Else
                GMA_RISK_RATE = 2
            End If
        Else
            GMA_RISK_RATE = 0
        End If
        PREMIUM = (TPrate - TPrate * EXTRA_LOAD / 100 - GMA_RISK_RATE) * SXSA / 1000
        PREMIUM = Math.Round(PREMIUM / AF)
        txtPrm.Text = PREMIUM
    End Sub
    ''' <summary>
    ''' Premium for plan 5: as Calprm002, but the premium-paying term is passed twice to
    ''' FindTP_rate.
    ''' </summary>
    Private Sub Calprm005()
        Dim SXPOLTERM, SXPPT, SXAGE, Xplan As Integer
        Dim SXSA As Double
        Dim SXPLAN As String
        Dim AF As Integer
        Dim PREMIUM, EXTRA_LOAD, GMA_RISK_RATE As Double
        SXPLAN = Me.txtPlanCode.Text
        SXPOLTERM = Me.ComboPolTerm.Text
        SXPPT = Me.ComboPPT.Text
        Dim SXM As String
        SXM = Me.ComboMode.Text



        Xplan = 0
        ' Raises the sum assured to at least 50000 in the text box before it is read.
        If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        SXSA = Val(txtSA.Text)

        PREMIUM = 0
        If SXPLAN = "5" Then
            Xplan = Val(txtNBD.Text)
        End If
        AF = 0

        'this  subroutine is lic table rates
        FindTP_rate(txtPlanCode.Text, SXPPT, SXPPT, Xplan)
        ' FindTP_rate runs first so TPrate is read after it. An unlisted mode leaves AF at 0, as
        ' in the other routines.
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            AF = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            AF = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            AF = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            AF = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            AF = 12
        End If

        EXTRA_LOAD = 0
        If SXPLAN = "5" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                EXTRA_LOAD = 3
            Else
                If Not (Mid(ComboMode.Text, 1, 1) = "H") Then
                    If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                        EXTRA_LOAD = -5
                    Else
                        EXTRA_LOAD = 0
                    End If
                Else
                    EXTRA_LOAD = 1.5
                End If
            End If
        End If
        GMA_RISK_RATE = 0
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            GMA_RISK_RATE = 0
        ElseIf SXSA >= 55000 Then
            If SXSA >= 55000 And SXSA <= 100000 Then
                GMA_RISK_RATE = 1
            Else
                GMA_RISK_RATE = 2
            End If
        Else
            GMA_RISK_RATE = 0
        End If
        PREMIUM = (TPrate - TPrate * EXTRA_LOAD / 100 - GMA_RISK_RATE) * SXSA / 1000
        PREMIUM = Math.Round(PREMIUM / AF)
        txtPrm.Text = PREMIUM
    End Sub
    ''' <summary>
    ''' Premium for plan 8, always yearly: AF is fixed at 1 and no mode percentage applies, so only
    ''' the sum-assured rebate changes the table rate. Example: TPrate 60, sum assured 200000 gives
    ''' (60-2)*200 = 11600.
    ''' </summary>
    Private Sub Calprm008()
        Dim SXPOLTERM, SXPPT, SXAGE, Xplan As Integer
        Dim SXSA As Double
        Dim SXPLAN As String
        Dim AF As Integer
        Dim PREMIUM, EXTRA_LOAD, GMA_RISK_RATE As Double
        SXPLAN = Me.txtPlanCode.Text
        SXPOLTERM = Me.ComboPolTerm.Text
        SXPPT = Me.ComboPPT.Text
        Dim SXM As String
        SXM = Me.ComboMode.Text


        Xplan = 0
        If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        SXSA = Val(txtSA.Text)

        PREMIUM = 0
        If SXPLAN = "8" Then
            Xplan = Val(txtNBD.Text)
        End If
        ' FindTP_rate runs with these fixed arguments before the formula reads TPrate.
        FindTP_rate(txtPlanCode.Text, 0, 1, Xplan)
        AF = 1
        EXTRA_LOAD = 0

        GMA_RISK_RATE = 0
        If SXSA >= 55000 Then
            If SXSA >= 55000 And SXSA <= 100000 Then
                GMA_RISK_RATE = 1
            Else
                GMA_RISK_RATE = 2
            End If
        Else
            GMA_RISK_RATE = 0
        End If

        PREMIUM = (TPrate - TPrate * EXTRA_LOAD / 100 - GMA_RISK_RATE) * SXSA / 1000
        PREMIUM = Math.Round(PREMIUM / AF)
        txtPrm.Text = PREMIUM
    End Sub

End Class
