' Saves the current plan illustration as one row of the InputToPresentation table through an OLE
' DB connection. SaveCot first requires a calculated premium grid, recalculates premiums for most
' plans and checks the minor's parent, the second life assured and the beneficiary. It then builds
' one INSERT statement from form controls, cells of the grid D1 and values kept on m. Control
' moves between labels: a first pass through RepeatNew fills blank inputs and validates, and some
' beneficiaries are saved on a second pass started from RepeatNewExit. After the insert it stores
' the CSR number on m and moves on through btnNextpro, except for plan 812.
Imports System.Data.OleDb
Imports System.Math

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' D1 is read as Item(column, row). Row 0 holds the base premiums, rows 1 to 3 the accident,
    ''' term and CIR riders, row 4 a waiver rider and row 5 service tax. Columns 3 to 8 hold yearly,
    ''' half-yearly, quarterly, monthly ECS, monthly ordinary and single amounts, matching the order
    ''' of the insert columns.
    ''' </summary>
    Private Sub SaveCot()

        ' NewMode is later written to the Premiummode column, so "Half-Yearly" is stored without
        ' its hyphen and any other mode text is stored as shown.
        If ComboMode.Text = "Half-Yearly" Then
            NewMode = "HalfYearly"
        Else
            NewMode = ComboMode.Text
        End If

        ' A zero in row 0, column 2 is taken to mean no calculation has run yet. Plan 189 is still
        ' saved, with its sum assured cleared to 0.
        If D1.Rows(0).Cells(2).Value = 0 Then
            If txtPlanCode.Text = "189" Then
                txtSA.Text = 0
            Else
                MsgBox("Please Calculate First", MsgBoxStyle.Information, m.strCompany)
                Exit Sub
            End If
        End If

        NextCR()

        Dim NewPlanCodeBen As String
        Dim CheckBen As Boolean = False
        Dim CheckBenBit As Boolean = False
        Dim CheckBenTitle As Boolean = False
        Dim chkParentName As Boolean = False

        Dim chkNameTitleLA As Boolean = False

        Dim CRDate As String
        Dim CRTime As String
        Dim ContCount As Integer

        stopDisplayBit = True
        Dim PlansForBenVar() As String
        ' The codes are matched with Val, so "02" matches plan text "2", "02" or "002".
        PlansForBenVar = New String(17) {}
        PlansForBenVar(0) = "02"
        PlansForBenVar(1) = "05"
        PlansForBenVar(2) = "08"
        PlansForBenVar(3) = "14"
        PlansForBenVar(4) = "48"
        PlansForBenVar(5) = "75"
        PlansForBenVar(6) = "93"
        PlansForBenVar(7) = "106"
        PlansForBenVar(8) = "107"
        PlansForBenVar(9) = "108"
        PlansForBenVar(10) = "165"
        PlansForBenVar(11) = "171"
        PlansForBenVar(12) = "179"
        PlansForBenVar(13) = "186"
        PlansForBenVar(14) = "802"
        PlansForBenVar(15) = "805"
        PlansForBenVar(16) = "806"
        PlansForBenVar(17) = "913"
        Dim PlanList() As String = PlansForBenVar
        Dim BenPlans() As String = PlanList
        ContCount = -1

        ' Plans 114, 913 and 149 keep the grid values they already show. Every other plan is
        ' recalculated before saving.
        If Not (txtPlanCode.Text = "114" Or txtPlanCode.Text = "913" Or txtPlanCode.Text = "149") Then
            CalPremium()

        End If
        ' Walks the 18 listed codes. The loop has no normal end and leaves only through
        ' RepeatCalPremiumExit, either when ContCount reaches 17 or when chkParentName is set.
        Do While True
            If ContCount < 17 Then
                ContCount = ContCount + 1

                If Val(txtLBD.Text) < 18 Then

                    If Val(txtPlanCode.Text) = Val(BenPlans(ContCount)) Then

                        ' With an empty parent name the SHRI/SMT prefix test fails, so the name
                        ' stays empty and control jumps to GoToBen for the next code.
                        Do While m.ParentNameWhenLAMinor = ""
                            If Not (UCase(Mid(m.ParentNameWhenLAMinor, 1, 4)) = "SHRI" Or UCase(Mid(m.ParentNameWhenLAMinor, 1, 3)) = "SMT") Then
                                Do
                                    If Not (UCase(Mid(m.ParentNameWhenLAMinor, 1, 4)) = "SHRI" Or UCase(Mid(m.ParentNameWhenLAMinor, 1, 3)) = "SMT") Then
                                        m.ParentNameWhenLAMinor = ""
                                        GoTo GoToBen
                                    Else
                                        chkParentName = True
                                    End If
                                    If chkParentName = True Then Exit Do
                                Loop
                            Else
                                chkParentName = True
                            End If
                            If chkParentName = True Then GoTo GoToBen
                            If chkParentName = True Then GoTo GoToBen
                        Loop
                    End If

GoToBen:
                End If

            Else
                GoTo RepeatCalPremiumExit
            End If
            If chkParentName = True Then GoTo RepeatCalPremiumExit
            If chkParentName = True Then GoTo RepeatCalPremiumExit
        Loop

RepeatCalPremiumExit:
        chkParentName = False

        ' For plan 178 with a minor, a missing second title or name sets chkNameTitleLA. RepeatNew
        ' then skips the save and RepeatNewExit asks for the parent's name.
        If txtPlanCode.Text = "178" Then
            If CDbl(txtLBD.Text) < 18 Then

                If ComboNameTitle2.Text = "" Or txtLA2.Text = "" Then
                    chkNameTitleLA = True
                End If
            End If

        End If

' The first pass runs with CheckBenBit False. The second pass starts with CheckBenBit True and
' skips the defaults and the beneficiary-title checks, reusing NewPlanCodeBen from the first pass.
RepeatNew:

        If CheckBenBit = False And chkNameTitleLA = True Then GoTo RepeatNewExit
        If CheckBenBit = False Then
            m.TodayOldAll = "T"
            If txtPlanCode.Text = "114" Then CreateBenefitFile114()

            Try
                ' Only recolours the selected tree node. Any exception, such as an index out of
                ' range, is swallowed so the save continues.
                If SelectedNodeIndexValue > -1 Then
                    If ParentIndex > -1 Then
                        TW01.Nodes(ParentIndex).Nodes(SelectedNodeIndexValue).ForeColor = Color.Black
                    End If

                End If
            Catch ex As Exception

            End Try

            Dim CurrentCRDate As String = "" & Date.Now
            CRDate = Format(Date.Now, "yyyyMMdd")
            CRTime = Format(Date.Now, "HHmmss")
            CRDate = 0
            CRTime = 0

            ' Blank inputs are written back as "0", and the settlement option as "1", so the form
            ' shows the values that go into the insert.
            If txtBonusRate.Text = "" Then
                txtBonusRate.Text = "0"
            End If

            If txtFABrate.Text = "0" Then
                txtFABrate.Text = "0"
            End If
            If txtBDI.Text = "" Then
                txtBDI.Text = "0"
            End If
            If txtAgeExtraRate.Text = "" Then
                txtAgeExtraRate.Text = "0"
            End If

            If txtLA.Text = "" Then
                txtLA.Text = "0"
            End If

            If txtIRR.Text = "" Then
                txtIRR.Text = "0"
            End If

            If ComboSetOption.Text = "" Then
                ComboSetOption.Text = "1"
            End If
            If txtSubsPrm.Text = "" Then
                txtSubsPrm.Text = "0"
            End If

        End If
        ' An empty beneficiary on the first pass ends the method through RepeatNewExit without
        ' saving.
        If CheckBenBit = False And txtBeneficiary.Text = "" Then
            MsgBox("Please enter the name of the Beneficiary of this plan.", MsgBoxStyle.Information, m.strCompany)
            txtBeneficiary.Focus()
            GoTo RepeatNewExit
        End If
        If CheckBenBit = False Then
            ' For plan 192, every non-numeric cell in columns 1 to 8 of rows 0 to 6 is set to "0"
            ' before the grid is read.
            If txtPlanCode.Text = "192" Then
                Dim N As Integer
                Dim R As Integer
                R = 1
repeatHBar:
                N = 0
repeatHBar1:
                If Not IsNumeric(D1.Item(R, N).Value) Then
                    D1.Item(R, N).Value = "0"
                End If
                N = N + 1
                If N <= 6 Then GoTo repeatHBar1


                R = R + 1
                If R <= 8 Then GoTo repeatHBar
            End If

            ' Pads the plan code to three characters: "5" becomes "005", "48" becomes "048", and
            ' longer codes are kept as typed.
            NewPlanCodeBen = ""
            If Not txtPlanCode.Text.Length = 1 Then
                If txtPlanCode.Text.Length = 2 Then
                    NewPlanCodeBen = "0" & txtPlanCode.Text
                Else
                    NewPlanCodeBen = txtPlanCode.Text
                End If
            Else
                NewPlanCodeBen = "00" & txtPlanCode.Text
            End If

            ' Without a title, only the exact texts "self", "self & Family" and "family" are
            ' accepted. Any other name prompts for a title and sets CheckBenTitle.
            If ComboBen.Text = "" Then
                CheckBen = txtBeneficiary.Text = "self" Or txtBeneficiary.Text = "self & Family" Or txtBeneficiary.Text = "family"

                If CheckBen = False Then
                    MsgBox("Pl. Select Name Title of Beneficiary.", MsgBoxStyle.Information, m.strCompany)
                    ComboBen.Focus()
                    CheckBenTitle = True
                End If
            End If
        End If
        ' An accepted untitled beneficiary is saved on the second pass. A missing title ends the
        ' method at RepeatNewExit without saving.
        If CheckBenBit = False And CheckBen = True Then GoTo RepeatNewExit
        If CheckBenBit = False And CheckBenTitle = True Then GoTo RepeatNewExit
        ' Clears the pass flag so that a second pass leaves through the normal exit after
        ' inserting.
        CheckBenBit = False
        If txtBeneficiary.Text = "" Then
            MsgBox("Please Enter Beneficiary Name", MsgBoxStyle.Information, m.strCompany)
            txtBeneficiary.Focus()
            GoTo RepeatNewExit
        End If

        Dim Mainquery As String
        ' The values below must follow this column list exactly. Numbers go through Val, so text
        ' that is not numeric is stored as 0. Text is quoted, with single quotes doubled.
        Mainquery = "insert into InputToPresentation(PSRNo1, PSRNO2, ProjectedBonusRate, ProjectedFAB, DBInterestAmount, AgeExtraRate, ProjectedLA, IRR, SettlementOptionNumber, SubsequentPremium, CSRNo, NameTitle,Name,DOB,EntryAge,PlanCode,PolicyTerm,PremiumTerm,"
        Mainquery += "BaseSumAssured,Premiummode,PensionPurchasePrice,PensionMode,PensionAmount,AccSumAssured,TermSumAssured,"
        Mainquery += "CIRSumAssured,BaseYlyPremium,BaseHlyPremium,BaseQlyPremium,BaseMlyECSPremium,BaseMlyORDPremium,"
        Mainquery += "BaseSinglePremium,AccYlyPremium,AccHlyPremium,AccQlyPremium,AccMlyECSPremium,AccMlyORDPremium,"
        Mainquery += "AccSinglePremium,TRYlyPremium,TRHlyPremium,TRQlyPremium,TRMlyECSPremium,TRMlyORDPremium,TRSinglePremium,"
        Mainquery += "CIRYlyPremium,CIRHlyPremium,CIRQlyPremium,CIRMlyECSPremium,CIRMlyORDPremium,CIRSinglePremium,"
        Mainquery += "CIRPWBYlyPremium,CIRPWBHlyPremium,CIRPWBQlyPremium,CIRPWBMlyECSPremium,CIRPWBMlyORDPremium,CHLDPWBYlyPremium,"
        Mainquery += "CHLDPWBHlyPremium,CHLDPWBQlyPremium,CHLDPWBMlyECSPremium,CHLDPWBMlyORDPremium,Goal,Beneficiary,"
        Mainquery += "DateOFPresentation,SecondLANameTitle,SecondLAName,SecondLADOB,SecondLAAge, DOC,AgeExtraYlyAmount, AgeExtraHlyAmount,AgeExtraQlyAmount,AgeExtraMlyAmount,"
        Mainquery += "W1ageF,W1ageT,W1Amount,W2ageF,W2ageT,W2Amount,W3ageF,W3ageT,W3Amount, ULIPfundTYPE,xcsrno, FABincludedBIT, pensiontype, STYlyPremium, STHlyPremium, STQlyPremium, STMlyECSPremium, STMlyORDPremium, STSinglePremium)values("
        ' PSRNo1 and PSRNO2 are stored as the text '0'.
        Mainquery = Mainquery & "'" & "0" & "',"
        Mainquery = Mainquery & "'" & "0" & "',"
        Mainquery = Mainquery & Val(txtBonusRate.Text) & ","
        Mainquery = Mainquery & Val(txtFABrate.Text) & ","
        Mainquery = Mainquery & Val(txtBDI.Text) & ","
        Mainquery = Mainquery & Val(txtAgeExtraRate.Text) & ","
        ' The trailing quote opens the IRR value, so IRR is stored as text.
        Mainquery = Mainquery & Val(txtLArate.Text) & ",'"
        Mainquery = Mainquery & IRR & "',"
        Mainquery = Mainquery & Val(ComboSetOption.Text) & ","
        Mainquery = Mainquery & Val(txtSubsPrm.Text) & ","
        Mainquery = Mainquery & Val(txtLA01CSRNO.Text) & ","
        Mainquery = Mainquery & "'" & Replace(txtNameTitle1.Text, "'", "''") & "',"
        Mainquery = Mainquery & "'" & Replace(txtLA.Text, "'", "''") & "',"
        Mainquery = Mainquery & "'" & Replace(txtDOB.Text, "'", "''") & "',"
        ' Plan 89 stores txtNBD in the EntryAge column instead of the entry age.
        If txtPlanCode.Text = "089" Or txtPlanCode.Text = "89" Then
            Mainquery = Mainquery & Val(txtNBD.Text) & ","
        Else
            Mainquery = Mainquery & Val(txtEntryAge.Text) & ","
        End If

        Mainquery = Mainquery & "'" & Replace(NewPlanCodeBen, "'", "''") & "',"

        ' Plans 184 and 185 store the policy term minus the entry age: a term of 75 at entry age
        ' 30 is stored as 45.
        If txtPlanCode.Text = "184" Or txtPlanCode.Text = "185" Then
            Mainquery = Mainquery & Val(ComboPolTerm.Text) - Val(txtEntryAge.Text) & ","
        Else
            Mainquery = Mainquery & Val(ComboPolTerm.Text) & ","
        End If

        Mainquery = Mainquery & Val(ComboPPT.Text) & ","
        Mainquery = Mainquery & Val(txtSA.Text) & ","
        Mainquery = Mainquery & "'" & NewMode & "',"

        ' PensionPurchasePrice repeats the sum assured. It is followed by an empty PensionMode and
        ' a PensionAmount of 0.
        Mainquery = Mainquery & Val(txtSA.Text) & ",'"

        Mainquery = Mainquery & "',"
        Mainquery = Mainquery & "0,"

        ' Column 2, rows 1 to 3 hold the accident, term and CIR sums assured. Grid cells go in through
        ' Val, so a cell the plan leaves blank is stored as 0 rather than leaving an empty value.
        Mainquery = Mainquery & Val(D1.Item(2, 1).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(2, 2).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(2, 3).Value) & ","

        Mainquery = Mainquery & Val(D1.Item(3, 0).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(4, 0).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(5, 0).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(6, 0).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(7, 0).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(8, 0).Value) & ","

        ' Plan 913 fills the first three accident premium columns with the subsequent premium, the
        ' payment on death and the maturity amount instead of grid row 1.
        If txtPlanCode.Text <> "913" Then
            Mainquery = Mainquery & Val(D1.Item(3, 1).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(4, 1).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(5, 1).Value) & ","
        Else

            Mainquery = Mainquery & Val(txtSubsPrm.Text) & ","
            Mainquery = Mainquery & Val(txtPaymentOnDeath.Text) & ","
            Mainquery = Mainquery & Val(txtMatAmt.Text) & ","
        End If

        Mainquery = Mainquery & Val(D1.Item(6, 1).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(7, 1).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(8, 1).Value) & ","


        Mainquery = Mainquery & Val(D1.Item(3, 2).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(4, 2).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(5, 2).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(6, 2).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(7, 2).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(8, 2).Value) & ","

        Mainquery = Mainquery & Val(D1.Item(3, 3).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(4, 3).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(5, 3).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(6, 3).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(7, 3).Value) & ","
        Mainquery = Mainquery & Val(D1.Item(8, 3).Value) & ","

        ' Grid row 4, columns 3 to 7, goes to the CIRPWB columns for most plans. For plans 102,
        ' 41, 50, 184, 185 and 159 it goes to the CHLDPWB columns, and the other five columns get
        ' zeros.
        If txtPlanCode.Text <> "102" And txtPlanCode.Text <> "41" And txtPlanCode.Text <> "50" And txtPlanCode.Text <> "184" And txtPlanCode.Text <> "185" And txtPlanCode.Text <> "159" Then
            Mainquery = Mainquery & Val(D1.Item(3, 4).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(4, 4).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(5, 4).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(6, 4).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(7, 4).Value) & ","
        Else
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
        End If
        If txtPlanCode.Text <> "102" And txtPlanCode.Text <> "41" And txtPlanCode.Text <> "50" And txtPlanCode.Text <> "184" And txtPlanCode.Text <> "185" And txtPlanCode.Text <> "159" Then

            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ",'"
        Else
            Mainquery = Mainquery & Val(D1.Item(3, 4).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(4, 4).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(5, 4).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(6, 4).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(7, 4).Value) & ",'"
        End If


        ' Single quotes in the goal are removed rather than doubled, and the value closes with the
        ' quote that opens Beneficiary.
        Mainquery = Mainquery & Replace(ComboGoal.Text, "'", "") & "','"

        ' With a title, Beneficiary is stored as title, a space and the name. The name has its
        ' quotes removed.
        If Not ComboBen.Text = "" Then
            Dim PQBUFF() As String
            PQBUFF = New String(4) {}

            PQBUFF(0) = Mainquery
            PQBUFF(1) = Replace(ComboBen.Text, "'", "''")
            PQBUFF(2) = " "
            PQBUFF(3) = Replace(txtBeneficiary.Text, "'", "")
            PQBUFF(4) = "','"
            Dim PQBUFF1() As String = PQBUFF
            Dim PQBUFF2() As String = PQBUFF1
            Mainquery = String.Concat(PQBUFF2)
        Else
            Mainquery = Mainquery & Replace(txtBeneficiary.Text, "'", "") & "','"
        End If

        ' DateOFPresentation is built as day/month/year without zero padding, so the fifth day of
        ' the third month gives "5/3/" followed by the year.
        Dim PQBUFF2a() As String
        PQBUFF2a = New String(6) {}

        PQBUFF2a(0) = Mainquery
        PQBUFF2a(1) = CStr(Today.Day)
        PQBUFF2a(2) = "/"
        PQBUFF2a(3) = CStr(Today.Month)
        PQBUFF2a(4) = "/"
        PQBUFF2a(5) = CStr(Today.Year)
        PQBUFF2a(6) = "','"
        Dim PQBUFF2b() As String = PQBUFF2a
        Dim PQBUFF2c() As String = PQBUFF2b
        Mainquery = String.Concat(PQBUFF2c)

        Dim tempname As String
        tempname = ""
        Dim tempLA2 As String
        tempLA2 = ""
        Dim tempdob2 As String
        tempdob2 = ""
        Dim tempentryage2 As Integer
        tempentryage2 = 0

        ' Chooses the second life assured columns. Plan 178 fills them only for a minor. The
        ' listed joint plans use the second-life fields. Plan 136 stores title and name only.
        ' Other adults get "0" and other minors get the parent's name.
        If txtPlanCode.Text = "178" Then
            If Val(txtLBD.Text) < 18 Then
                tempname = ComboNameTitle2.Text
                tempLA2 = txtLA2.Text
                tempdob2 = txtDOB2.Text
                tempentryage2 = Round(Val(txtEntryAge2.Text))

            End If
        Else

            If txtPlanCode.Text = "89" Or txtPlanCode.Text = "089" Or txtPlanCode.Text = "807" Or txtPlanCode.Text = "102" Or txtPlanCode.Text = "159" Or txtPlanCode.Text = "184" Or txtPlanCode.Text = "185" Or txtPlanCode.Text = "041" Or txtPlanCode.Text = "41" Or txtPlanCode.Text = "050" Or txtPlanCode.Text = "50" Or txtPlanCode.Text = "114" Or txtPlanCode.Text = "807" Then
                tempname = ComboNameTitle2.Text
                tempLA2 = txtLA2.Text
                tempdob2 = txtDOB2.Text
                tempentryage2 = Round(Val(txtEntryAge2.Text))
            Else
                If txtPlanCode.Text = "136" Then
                    tempname = ComboNameTitle2.Text
                    tempLA2 = txtLA2.Text
                    tempdob2 = "0"
                    tempentryage2 = 0

                Else
                    If Val(txtLBD.Text) >= 18 Then
                        tempname = "0"
                        tempLA2 = "0"
                        tempdob2 = "0"
                        tempentryage2 = 0
                    Else
                        ' The first four characters of the parent name become the title and up to
                        ' 30 following characters the name. With no parent name the fields stay
                        ' empty, with an age of 0.
                        If Not m.ParentNameWhenLAMinor = "" Then
                            tempname = Mid(m.ParentNameWhenLAMinor, 1, 4)
                            tempLA2 = Mid(m.ParentNameWhenLAMinor, 5, 30)
                            tempdob2 = "0"
                            tempentryage2 = 0

                        End If
                    End If
                End If

            End If

        End If


        Mainquery = Mainquery & Replace(tempname, "'", "''") & "','"
        Mainquery = Mainquery & Replace(tempLA2, "'", "''") & "','"
        Mainquery = Mainquery & Replace(tempdob2, "'", "''") & "',"
        Mainquery = Mainquery & tempentryage2 & ",'"


        Mainquery = Mainquery & Replace(txtDOC.Text, "'", "''") & "',"

        ' The yearly, half-yearly, quarterly and monthly age-extra amounts are the sum assured
        ' times the rate divided by 1000, 2000, 4000 and 12000. For example, a sum of 100000 at
        ' rate 2 gives 200, 100, 50 and 16.67.
        If Not m.AgeExtraRate = 0 Then
            Mainquery = Mainquery & Round(Val(txtSA.Text) * m.AgeExtraRate / 1000, 2) & ","
            Mainquery = Mainquery & Round(Val(txtSA.Text) * m.AgeExtraRate / 2000, 2) & ","
            Mainquery = Mainquery & Round(Val(txtSA.Text) * m.AgeExtraRate / 4000, 2) & ","
            Mainquery = Mainquery & Round(Val(txtSA.Text) * m.AgeExtraRate / 12000, 2) & ","

        Else
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","

        End If


        ' Each of the three bands writes its from-age, to-age and amount unquoted from m. The
        ' third band ends with ",'" to open the fund type.
        Dim PQBUFF4() As String
        PQBUFF4 = New String(6) {}

        PQBUFF4(0) = Mainquery
        PQBUFF4(1) = CStr(m.w1ageF)
        PQBUFF4(2) = ","
        PQBUFF4(3) = CStr(m.w1ageT)
        PQBUFF4(4) = ","
        PQBUFF4(5) = CStr(m.w1amount)
        PQBUFF4(6) = ","
        Dim PQBUFF5() As String = PQBUFF4
        Dim PQBUFF6() As String = PQBUFF5
        Mainquery = String.Concat(PQBUFF6)

        Dim PQBUFF7() As String
        PQBUFF7 = New String(6) {}

        PQBUFF7(0) = Mainquery
        PQBUFF7(1) = CStr(m.w2ageF)
        PQBUFF7(2) = ","
        PQBUFF7(3) = CStr(m.w2ageT)
        PQBUFF7(4) = ","
        PQBUFF7(5) = CStr(m.w2amount)
        PQBUFF7(6) = ","
        Dim PQBUFF8() As String = PQBUFF7
        Dim PQBUFF9() As String = PQBUFF8
        Mainquery = String.Concat(PQBUFF9)


        Dim PQBUFF10() As String
        PQBUFF10 = New String(6) {}

        PQBUFF10(0) = Mainquery
        PQBUFF10(1) = CStr(m.w3ageF)
        PQBUFF10(2) = ","
        PQBUFF10(3) = CStr(m.w3ageT)
        PQBUFF10(4) = ","
        PQBUFF10(5) = CStr(m.w3amount)
        PQBUFF10(6) = ",'"
        Dim PQBUFF11() As String = PQBUFF10
        Dim PQBUFF12() As String = PQBUFF11
        Mainquery = String.Concat(PQBUFF12)


        Mainquery = Mainquery & Replace(ComboFundType.Text, "'", "''") & "',"
        Mainquery = Mainquery & Val(txtLA01CSRNO.Text) & ","
        ' FABincludedBIT is 'Y' when the box is checked and 'N' otherwise. The empty string after
        ' it fills pensiontype.
        If CBIncludeFAB.Checked = False Then
            Mainquery = Mainquery & "'N','',"
        Else
            Mainquery = Mainquery & "'Y','',"

        End If

        ' Service tax premiums come from grid row 5 only when SerTax is checked, otherwise all six
        ' are 0. This value closes the VALUES list.
        If SerTax.Checked = True Then
            Mainquery = Mainquery & Val(D1.Item(3, 5).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(4, 5).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(5, 5).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(6, 5).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(7, 5).Value) & ","
            Mainquery = Mainquery & Val(D1.Item(8, 5).Value) & ")"
        Else
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ","
            Mainquery = Mainquery & 0 & ")"
        End If


        ' The Finally block only closes and disposes. An error from Open or ExecuteNonQuery
        ' reaches the caller and skips every step after the insert.
        Dim con As New OleDbConnection(m.strConnXLDB)
        Dim command As New OleDbCommand(Mainquery, con)
        Try
            If (con.State = ConnectionState.Open) Then con.Close()
            con.Open()
            command.ExecuteNonQuery()
        Finally
            con.Close()
            con.Dispose()
            con = Nothing
            command.Dispose()
            command = Nothing
        End Try
        m.PSRNo1 = "0"
        m.PSRNo2 = "0"
        m.C1 = "0"
        m.C2 = "0"
        ' CInt throws on non-numeric text, while the same field went into the query through Val as
        ' 0.
        m.C3 = CStr(CInt(txtLA01CSRNO.Text))
        m.CSRNO = CInt(txtLA01CSRNO.Text)


        If inputtoPresentationNEW.Visible = True Then
            inputtoPresentationNEW.Close()

        End If
        ' For plan 149, each save adds the accident sum assured from grid row 1 to the running
        ' total on m.
        If txtPlanCode.Text = "149" Then m.Plan149ACCsa = m.Plan149ACCsa + Val(D1.Item(2, 1).Value)
        ' Every plan except 812 moves on through btnNextpro. Plan 812 only sets the flag on m.
        If Not txtPlanCode.Text = "812" Then
            btnNextpro()
        Else
            m.NewJeevanNidhiBit = True
        End If

' With CheckBen False this is the end of the method. A pending chkNameTitleLA first shows its
' message, is cleared, and jumps back here once so the method then exits.
RepeatNewExit:
        If Not CheckBen = True Then
            If chkNameTitleLA = True Then
                chkNameTitleLA = False
                MsgBox("Pl. Complete the name of parent", MsgBoxStyle.Information, m.strCompany)
                ComboNameTitle2.Focus()
                GoTo RepeatNewExit
            End If
            CheckBenTitle = False
            Exit Sub
        End If

        ' An accepted untitled beneficiary is cleared here and marked for the second pass, which
        ' performs the insert and then exits above.
        CheckBen = False
        CheckBenBit = True

        If CheckBenBit = True Then GoTo RepeatNew

    End Sub

End Class
