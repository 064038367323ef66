' Lists a customer's proposed plans for choice, totals their cover and premium, and hands the
' ticked plans on to GeneratePresentation. Step1 reads inputtopresentation rows for m.CSRNO into
' Mainpr.D13, accumulates sums assured and annualised premium in the module-level text boxes, then
' adds sums from EarlierPolicies through AddPreviousPolicies. Step2 must run after Step1, since it
' reads the same grid and totals. Step2 warns on cover limits, checks the tax slab and rewrites
' singledoublepresentations with the ticked plans via EnterSingle or EnterMulti. For more than one
' plan it also allocates a serial number through InitialiseComboControls before showing the
' presentation.
Imports System.Data.OleDb

Module Module5
    ''' <summary>
    ''' Filled with four slab values by Step1, which then copies its text from Mainpr.cmbTXR03;
    ''' Step2 accepts any numeric text here, not only a listed item, and saves it to m.TaxSlabSaved.
    ''' </summary>
    Dim ComboTaxRate As New System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These text boxes act as running totals kept as text and added with Val: names ending _C
    ''' collect sums from the rows Step1 loads, _P from the EarlierPolicies rows in
    ''' AddPreviousPolicies, and _T is set to _C plus _P at the end of Step1.
    ''' </summary>
    Dim txtTSA_C As New System.Windows.Forms.TextBox
    Dim txtTSA_P As New System.Windows.Forms.TextBox
    Dim txtTACCSA_C As New System.Windows.Forms.TextBox
    Dim txtTSA_T As New System.Windows.Forms.TextBox
    Dim txtTACCSA_P As New System.Windows.Forms.TextBox
    Dim txtTACCSA_T As New System.Windows.Forms.TextBox
    Dim txtTTRSA_C As New System.Windows.Forms.TextBox
    Dim txtTTRSA_P As New System.Windows.Forms.TextBox
    Dim txtTTRSA_T As New System.Windows.Forms.TextBox
    Dim txtTCIRSA_C As New System.Windows.Forms.TextBox
    Dim txtTCIRSA_P As New System.Windows.Forms.TextBox
    Dim txtTCIRSA_T As New System.Windows.Forms.TextBox
    Dim txtTotalAP As New System.Windows.Forms.TextBox
    Dim txtTSinglePremium As New System.Windows.Forms.TextBox

    Dim RowNum As Integer
    ''' <summary>
    ''' Set by EnterMulti when a ticked row has a non-numeric plan code; Step2 reads it right after
    ''' the call and returns without opening the presentation.
    ''' </summary>
    Dim MultiInputFailed As Boolean
    Dim MatAmt913 As Double
    Dim LA913 As Double

    Dim MR811 As Double
    Dim PensionType() As String
    Dim IfFABincluded As String
    Dim fvBOY165 As Double 'special as for plans 165 303 307
    Dim fvEOY165 As Double 'special as for plans 165 303 307
    Dim mrate() As Double

    Dim LoyaltyAmount As Double
    Dim PLAN165svmatVALUE As Double
    Dim GotBonusRate As Double
    Dim GotFABRate As Double
    Dim GotLArate As Double
    Dim GotIRR As String
    Dim SecondLANametitle As String
    Dim SecondLaName As String

    '----------------------------
    Dim txt01 As String
    Dim v01 As String
    Dim txt02 As String
    Dim txtsa As String
    Dim txt03 As String
    Dim txtptyrs As String
    Dim txt04 As String
    Dim txt06 As String
    Dim txtpptyrs As String
    Dim txt05 As String
    Dim txtPlancode As String
    Dim firstpara As String

    Dim PreviousSV As Double

    Dim ArrCtr As Integer
    Dim CallCtr As Integer

    Dim FABrate As Double
    Dim svfactor As Double
    Dim PaidUpFactorMB As Double
    Dim itisULIP As Boolean

    Dim PoltermCtr As Integer

    Dim xPrmTerm As Integer
    Dim xPlanCode As String
    Dim xpsrno1 As String
    Dim xpsrno2 As String
    Dim xcsrno As Integer

    Dim xYear As Integer
    Dim xsaMultiplier As Double
    Dim xbonusRate As Double
    Dim xBonusAmount As Double
    Dim xFABrate As Double
    Dim xFABamount As Double
    Dim xlaRate As Double
    Dim xlaAmount As Double
    Dim xaccsa As Double
    Dim xModalPremium As Double
    Dim xAnnualisedPremium As Double
    Dim xAnnualisedPremiumForMaturity As Double
    Dim xAnnualisedPremiumPT As Double
    Dim xtaxsaved As Double
    Dim xSV As Double
    Dim xLoan As Double
    Dim xSBMat As Double
    Dim xNaturalRiskCover As Double
    Dim xAccidentRiskCover As Double
    Dim xmult As Double
    Dim xprojectedLA As Double
    Dim xFundGrowthRate As Double
    Dim xSinglePremium As Double
    Dim xAllocationChargeRate As Double
    Dim xAllocationCharge As Double
    Dim xAnnuityMode As String
    Dim xAnnuityAmount As Double
    Dim xAnnuityType As String
    Dim xmortalityRate As Double
    Dim xMortalityCharge As Double
    Dim xMortalitySA As Double
    Dim xFVBOY As Double
    Dim xFVEOY As Double
    Dim xABchargeRate As Double
    Dim xABcharge As Double
    Dim xCIRbenSA As Double
    Dim xCIcharge As Double
    Dim xChargesExceptFMC As Double
    Dim xFundValueBeforeCharge As Double
    Dim xInvestibleFund As Double
    Dim xFundType As String
    Dim xFundAfterGrowth As Double
    Dim xFMC As Double
    Dim xfmcrate As Double
    Dim xPolAdminCh As Double

    Dim savedxpsr1 As String
    Dim savedxpsr2 As String
    Dim savedxcsrno As Integer
    Dim SavedXage As Integer
    Dim savedxyear As Integer
    Dim savedxSA As Double
    Dim savedxMultiplier As Double
    Dim savedxBonusRate As Double
    Dim savedxBonusAmount As Double
    Dim savedxFabRate As Double
    Dim savedxFabAmount As Double
    Dim savedxLArate As Double
    Dim savedxLAamount As Double
    Dim savedxaccsa As Double
    Dim savedxtrsa As Double
    Dim savedxcirsa As Double
    Dim savedxAnnualisedPremium As Double
    Dim savedxTaxSaved As Double
    Dim savedxAnnualisedPremiumPT As Double
    Dim savedxSVamount As Double
    Dim savedxLoanAmount As Double
    Dim savedxMatSBamount As Double
    Dim savedxNaturalRiskCover As Double
    Dim savedxAccidentRiskCover As Double
    Dim LoyaltyAmtAtTheEndofPrevYear As Double
    Dim GMARate As Double

    Dim MC As Double
    Dim CIC As Double
    Dim ZZtaxSaved As Double
    Dim ZZAnnualisedPremiumPT As Object
    Dim csrnametitle As String
    Dim csrname As String
    Dim csradd As String
    Dim csrmobile As String
    Dim csremailid As String

    Dim AgentFName As String
    Dim AgentmnAME As String
    Dim AgentLName As String
    Dim AgentEmail As String
    Dim AgentMobile As String
    Dim AgentTelephone As String
    Dim AgentTelephone2 As String
    Dim AgentTelephone3 As String
    Dim Agentaddress1 As String
    Dim Agentaddress2 As String
    Dim Agentaddress3 As String
    Dim Agentpincode As String
    Dim AgentCompany As String
    Dim AgentWebSite As String

    Dim m_brM As String
    Dim m_ChM As String
    Dim m_DisC As String
    Dim m_DivM As String
    Dim m_Lic As String
    Dim m_Lirt As String
    Dim m_mdrt As String
    Dim m_mdrtnew1 As String
    Dim m_mdrtnew2 As String

    Dim m_zonM As String
    Dim xName As String
    Dim xDepName As String
    Dim xAge As String
    Dim xDepAge As String
    Dim xSA As Double
    Dim XMode As String
    Dim xModePremium As Double
    Dim xPolterm As Integer
    Dim xPPT As String
    Dim xABsa As Double
    Dim xTRSA As Double
    Dim xTaxRate As Double
    Dim xCIRsa As Double

    Dim xYlyPrmBase, xYlyPrmAcc, xYlyPrmTR, xYlyPrmCIR, xYlyPrmPWB As Double
    Dim xHlyPrmBase, xHlyPrmAcc, xHlyPrmTR, xHlyPrmCIR, xHlyPrmPWB As Double
    Dim xQlyPrmBase, xQlyPrmAcc, xQlyPrmTR, xQlyPrmCIR, xQlyPrmPWB As Double
    Dim xMlyPrmBase, xMlyPrmAcc, xMlyPrmTR, xMlyPrmCIR, xMlyPrmPWB As Double
    Dim xMlyORDBase, xMlyORDAcc, xMlyORDTR, xMlyORDCIR, xMlyORDPWB As Double
    Dim xSinglePrmBase, xSinglePrmAcc, xSinglePrmTR, xSinglePrmCIR, xSinglePrmPWB As Double

    Dim xTotalYlyPrm, xTotalHlyPrm, xTotalQlyPrm, xTotalMlyECSprm, xTotalMlyORDPrm, xTotalSinglePrm As Double
    Dim xSPBase, xSPAcc, xSPTR, xSPCIR As Double

    Dim CMBBaseSA, CMBaccSA, CMBTRSA, CMBCIRSA As Double
    Dim CMBYlyPrmBase, CMBYlyPrmAcc, CMBYlyPrmTR, CMBYlyPrmCIR, CMBYlyPrmPWB As Double
    Dim CMBHlyPrmBase, CMBHlyPrmAcc, CMBHlyPrmTR, CMBHlyPrmCIR, CMBHlyPrmPWB As Double
    Dim CMBQlyPrmBase, CMBQlyPrmAcc, CMBQlyPrmTR, CMBQlyPrmCIR, CMBQlyPrmPWB As Double
    Dim CMBMlyPrmBase, CMBMlyPrmAcc, CMBMlyPrmTR, CMBMlyPrmCIR, CMBMlyPrmPWB As Double
    Dim CMBMlyORDBase, CMBMlyORDAcc, CMBMlyORDTR, CMBMlyORDCIR, CMBMlyORDPWB As Double
    Dim CMBSinglePrmBase, CMBSinglePrmAcc, CMBSinglePrmTR, CMBSinglePrmCIR, CMBSinglePrmPWB As Double

    Dim CMBTotalYlyPrm, CMBTotalHlyPrm, CMBTotalQlyPrm, CMBTotalMlyECSprm, CMBTotalMlyORDPrm, CMBTotalSinglePrm As Double
    Dim COMBOIncomeTaxSaving, COMBONetAnnualisedPremiumAfterTax As Double
    Dim GTPremium, GTTax, GTNetPremium, GTSBMAT As Double
    Dim PlanNameonLH As String
    Dim PremiumBeforeTax As Double
    Dim PremiumAfterTax As Double
    Dim TaxSaved As Double
    Dim SBMat As Double
    Dim MinNRC As Double
    Dim MaxNRC As Double
    Dim MinARC As Double
    Dim Maxarc As Double
    Dim ModeStoredForCombo As String
    Dim FieldName() As String
    Dim firstParaDone As Boolean

    Dim GoalDefinitions() As String
    Dim GoalCount As Integer

    ''' <summary>
    ''' Loads the grid and totals in one pass; because the text boxes are zeroed here, calling it
    ''' again recomputes from scratch rather than adding to earlier totals.
    ''' </summary>
    Sub Step1()
        ' Starts in single-plan mode; Step2 sets this to Y or N again once it knows how many rows
        ' are ticked.
        m.MultiBit = "N"

        ' Clearing first keeps repeated calls from listing the four slabs twice.
        ComboTaxRate.Items.Clear()
        ComboTaxRate.Items.Add("00.0")
        ComboTaxRate.Items.Add("10.3")
        ComboTaxRate.Items.Add("20.6")
        ComboTaxRate.Items.Add("30.9")

        ComboTaxRate.Text = Mainpr.cmbTXR03.Text
        ' Every total starts at "0" so that Val(text) + field gives a number on the first row.
        txtTSA_C.Text = "0"
        txtTSA_P.Text = "0"
        txtTSA_T.Text = "0"

        txtTACCSA_C.Text = "0"
        txtTACCSA_P.Text = "0"
        txtTACCSA_T.Text = "0"

        txtTTRSA_C.Text = "0"
        txtTTRSA_P.Text = "0"
        txtTTRSA_T.Text = "0"

        txtTCIRSA_C.Text = "0"
        txtTCIRSA_P.Text = "0"
        txtTCIRSA_T.Text = "0"

        txtTotalAP.Text = "0"
        txtTSinglePremium.Text = "0"

        ' Resets the grid to a small fixed size; the loop below grows RowCount by one after each
        ' filled row, so row index n always exists before it is written.
        Mainpr.D13.RowCount = 2
        Mainpr.D13.Rows.Add()

        Dim n As Integer = 0
        Dim TAP As Double = 0
        Dim str As String
        Dim acp As OleDbConnection
        Dim cmdSel As OleDbCommand
        Dim rdr As OleDbDataReader = Nothing

        'Get Today's Year

        Dim todayyear As String = System.DateTime.Today.Year


        'GET TODAY'S Month

        Dim todaymonth As String = System.DateTime.Today.Month
        ' Pads a one-digit month to two digits, so month 7 becomes "07" and the joined date keeps
        ' a fixed width.
        If todaymonth.Length < 2 Then
            todaymonth = "0" & todaymonth
        End If


        'GET TODAY'S DATE
        Dim todaydate As String = System.DateTime.Today.Day

        ' Same padding for the day, e.g. day 5 becomes "05".
        If todaydate.Length < 2 Then
            todaydate = "0" & todaydate
        End If

        ' Year, two-digit month and two-digit day joined with no separators.
        Dim todayfulldate As String = todayyear & todaymonth & todaydate

        ' The query is set only when m.TodayOldAll is "T"; otherwise str stays empty, no reader is
        ' opened, the loop below never runs and every total stays at zero.
        str = ""
        If m.TodayOldAll = "T" Then
            ' The ORDER BY fixes the grid order as csrno, then psrno1, then psrno2, so the last
            ' row ticked by default below is the last in that order.
            str = "select * from inputtopresentation where psrno1=? and  csrno=" & m.CSRNO & " order by csrno, psrno1,psrno2"
        End If

        acp = New OleDbConnection(m.strConnXLDB)
        Try
        If acp.State = ConnectionState.Closed Then acp.Open()
        cmdSel = New OleDbCommand(str, acp)
        ' A Nothing PSRNo1 is swapped for an empty string so the single ? placeholder always
        ' receives a value.
        cmdSel.Parameters.AddWithValue("?", If(m.PSRNo1, ""))
        If str <> "" Then rdr = cmdSel.ExecuteReader

        ' The Nothing test covers the case where no query was built.
        Do While rdr IsNot Nothing AndAlso rdr.Read
            If Not rdr.HasRows Then Exit Do
            ' These plan codes take their premium-waiver rider amounts from the CIRPWB columns;
            ' every other plan uses the chldPWB columns instead. The grid layout and totals are
            ' otherwise the same in both branches.
            If (rdr("PlanCode") = "41" Or rdr("PlanCode") = "041" Or rdr("PlanCode") = "50" Or rdr("PlanCode") = "051" Or rdr("PlanCode") = "102" Or rdr("PlanCode") = "184" Or rdr("PlanCode") = "185" Or rdr("PlanCode") = "159") Then
                ' Grid columns written here: 0 plan-term-premium term (e.g. 159-20-15), 1 base, 2
                ' accident, 3 term and 4 CIR sums assured, 5 premium mode, 6 premium for one
                ' instalment, 7 PSRNO1, 8 PSRNO2, 9 CSRNo, 10 name, 11 the tick read by Step2.
                Mainpr.D13(0, n).Value = rdr("Plancode") & "-" & rdr("PolicyTerm") & "-" & rdr("PremiumTerm")
                Mainpr.D13(1, n).Value = rdr("basesumassured")
                Mainpr.D13(2, n).Value = rdr("AccSumAssured")
                Mainpr.D13(3, n).Value = rdr("TermSumAssured")
                Mainpr.D13(4, n).Value = rdr("CIRsumassured")
                Mainpr.D13(5, n).Value = rdr("premiummode")


                ' The mode is chosen by its first letter for single, yearly, half-yearly and
                ' quarterly; monthly modes must match "M-ECS" or "M-ORD" exactly. A mode matching
                ' none leaves column 6 empty and TAP unchanged.
                If Mid(rdr("premiummode"), 1, 1) = "S" Then
                    ' Single-premium rows show the sum of the four single premiums with no waiver
                    ' part and add nothing to TAP; single premiums are totalled separately in
                    ' txtTSinglePremium.
                    Mainpr.D13(6, n).Value = rdr("BaseSinglePremium") + rdr("AccSinglePremium") + rdr("TrSinglePremium") + rdr("CIRSinglePremium")
                ElseIf Mid(rdr("premiummode"), 1, 1) = "Y" Then
                    ' Yearly premiums count once toward TAP, so TAP becomes the total yearly cost
                    ' of all loaded plans.
                    Mainpr.D13(6, n).Value = rdr("BaseYlyPremium") + rdr("AccYlyPremium") + rdr("TrYlyPremium") + rdr("CIRylyPremium") + rdr("CIRPWBYlyPremium")
                    TAP = TAP + rdr("BaseYlyPremium") + rdr("AccYlyPremium") + rdr("TrYlyPremium") + rdr("CIRylyPremium") + rdr("cirPWBYlyPremium")
                ElseIf Mid(rdr("premiummode"), 1, 1) = "H" Then
                    If rdr("PlanCode") <> "186" Then
                        Mainpr.D13(6, n).Value = (rdr("BaseHlyPremium") + rdr("AccHlyPremium") + rdr("TrHlyPremium") + rdr("CIRHlyPremium") + rdr("CIRPWBHlyPremium")) * 1
                        ' Half-yearly instalments are doubled for TAP: components summing to 5,000
                        ' show 5,000 in column 6 and add 10,000 to TAP.
                        TAP = TAP + ((rdr("BaseHlyPremium") + rdr("AccHlyPremium") + rdr("TrHlyPremium") + rdr("CIRHlyPremium") + rdr("CIRPWBHlyPremium")) * 2)
                    Else
                        Mainpr.D13(6, n).Value = rdr("BaseQlyPremium")
                        TAP = TAP + (rdr("BaseQlyPremium") * 2)
                    End If
                ElseIf Mid(rdr("premiummode"), 1, 1) = "Q" Then
                    Mainpr.D13(6, n).Value = (rdr("BaseQlyPremium") + rdr("AccQlyPremium") + rdr("TrQlyPremium") + rdr("CIRQlyPremium") + rdr("CIRPWBQlyPremium")) * 1
                    ' Quarterly instalments are multiplied by 4 for TAP, e.g. 2,000 per quarter
                    ' adds 8,000.
                    TAP = TAP + ((rdr("BaseQlyPremium") + rdr("AccQlyPremium") + rdr("TrQlyPremium") + rdr("CIRQlyPremium") + rdr("CIRPWBQlyPremium")) * 4)
                ElseIf rdr("premiummode") = "M-ECS" Then
                    Mainpr.D13(6, n).Value = (rdr("BaseMlyECSPremium") + rdr("AccMlyECSPremium") + rdr("TrMlyECSPremium") + rdr("CIRMlyECSPremium") + rdr("CIRPWBMlyECSPremium")) * 1
                    ' Monthly instalments, by either collection type, are multiplied by 12, so
                    ' 1,000 a month adds 12,000 to TAP.
                    TAP = TAP + ((rdr("BaseMlyECSPremium") + rdr("AccMlyECSPremium") + rdr("TrMlyECSPremium") + rdr("CIRMlyECSPremium") + rdr("CIRPWBMlyECSPremium")) * 12)
                ElseIf rdr("premiummode") = "M-ORD" Then
                    Mainpr.D13(6, n).Value = (rdr("BaseMlyORDPremium") + rdr("AccMlyORDPremium") + rdr("TrMlyORDPremium") + rdr("CIRMlyORDPremium") + rdr("CIRPWBMlyORDPremium")) * 1
                    TAP = TAP + ((rdr("BaseMlyORDPremium") + rdr("AccMlyORDPremium") + rdr("TrMlyORDPremium") + rdr("CIRMlyORDPremium") + rdr("CIRPWBMlyORDPremium")) * 12)

                End If
            Else
                Mainpr.D13(0, n).Value = rdr("Plancode") & "-" & rdr("PolicyTerm") & "-" & rdr("PremiumTerm")
                Mainpr.D13(1, n).Value = rdr("basesumassured")
                Mainpr.D13(2, n).Value = rdr("AccSumAssured")
                Mainpr.D13(3, n).Value = rdr("TermSumAssured")
                Mainpr.D13(4, n).Value = rdr("CIRsumassured")
                Mainpr.D13(5, n).Value = rdr("premiummode")

                If Mid(rdr("premiummode"), 1, 1) = "S" Then
                    Mainpr.D13(6, n).Value = rdr("BaseSinglePremium") + rdr("AccSinglePremium") + rdr("TrSinglePremium") + rdr("CIRSinglePremium")
                ElseIf Mid(rdr("premiummode"), 1, 1) = "Y" Then
                    ' Same mode handling as above, with the chldPWB premium columns added in place
                    ' of the CIRPWB ones.
                    Mainpr.D13(6, n).Value = rdr("BaseYlyPremium") + rdr("AccYlyPremium") + rdr("TrYlyPremium") + rdr("CIRylyPremium") + rdr("chldPWBYlyPremium")
                    TAP = TAP + rdr("BaseYlyPremium") + rdr("AccYlyPremium") + rdr("TrYlyPremium") + rdr("CIRylyPremium") + rdr("chldPWBYlyPremium")
                ElseIf Mid(rdr("premiummode"), 1, 1) = "H" Then
                    Mainpr.D13(6, n).Value = (rdr("BaseHlyPremium") + rdr("AccHlyPremium") + rdr("TrHlyPremium") + rdr("CIRHlyPremium") + rdr("chldPWBHlyPremium")) * 1
                    TAP = TAP + ((rdr("BaseHlyPremium") + rdr("AccHlyPremium") + rdr("TrHlyPremium") + rdr("CIRHlyPremium") + rdr("chldPWBHlyPremium")) * 2)
                ElseIf Mid(rdr("premiummode"), 1, 1) = "Q" Then
                    Mainpr.D13(6, n).Value = (rdr("BaseQlyPremium") + rdr("AccQlyPremium") + rdr("TrQlyPremium") + rdr("CIRQlyPremium") + rdr("chldPWBQlyPremium")) * 1
                    TAP = TAP + ((rdr("BaseQlyPremium") + rdr("AccQlyPremium") + rdr("TrQlyPremium") + rdr("CIRQlyPremium") + rdr("chldPWBQlyPremium")) * 4)
                ElseIf rdr("premiummode") = "M-ECS" Then
                    Mainpr.D13(6, n).Value = (rdr("BaseMlyECSPremium") + rdr("AccMlyECSPremium") + rdr("TrMlyECSPremium") + rdr("CIRMlyECSPremium") + rdr("chldPWBMlyECSPremium")) * 1
                    TAP = TAP + ((rdr("BaseMlyECSPremium") + rdr("AccMlyECSPremium") + rdr("TrMlyECSPremium") + rdr("CIRMlyECSPremium") + rdr("chldPWBMlyECSPremium")) * 12)
                ElseIf rdr("premiummode") = "M-ORD" Then
                    Mainpr.D13(6, n).Value = (rdr("BaseMlyORDPremium") + rdr("AccMlyORDPremium") + rdr("TrMlyORDPremium") + rdr("CIRMlyORDPremium") + rdr("chldPWBMlyORDPremium")) * 1
                    TAP = TAP + ((rdr("BaseMlyORDPremium") + rdr("AccMlyORDPremium") + rdr("TrMlyORDPremium") + rdr("CIRMlyORDPremium") + rdr("chldPWBMlyORDPremium")) * 12)
                End If
            End If

            ' Columns 7 to 9 carry the three keys that Step2, EnterSingle and EnterMulti later
            ' read back to identify the chosen plan.
            Mainpr.D13(7, n).Value = rdr("PSRNO1")
            Mainpr.D13(9, n).Value = rdr("CSRNo")
            Mainpr.D13(8, n).Value = rdr("PSRNO2")
            Mainpr.D13(10, n).Value = rdr("NAME")
            ' Each total is read back with Val, increased by the row's field and written again as
            ' text, so it grows row by row.
            txtTSA_C.Text = Val(txtTSA_C.Text) + rdr("basesumassured")
            txtTACCSA_C.Text = Val(txtTACCSA_C.Text) + rdr("AccSumAssured")
            txtTTRSA_C.Text = Val(txtTTRSA_C.Text) + rdr("TermSumAssured")
            txtTCIRSA_C.Text = Val(txtTCIRSA_C.Text) + rdr("cirsumassured")
            ' TAP is kept in a local and copied out after every row, so the box ends holding the
            ' full annualised total.
            txtTotalAP.Text = TAP.ToString
            ' Single premiums of every row are added whatever its mode, so for non-single rows the
            ' result depends only on what those single-premium columns hold.
            txtTSinglePremium.Text = Val(txtTSinglePremium.Text) + rdr("BaseSinglePremium") + rdr("AccSinglePremium") + rdr("TrSinglePremium") + rdr("CIRSinglePremium")

            n = n + 1
            ' Adds the row that the next iteration will write into.
            Mainpr.D13.RowCount = (Mainpr.D13.RowCount + 1)
        Loop
        ' Ticks the last loaded row so that, unless the user changes it, Step2 finds exactly one
        ' plan selected and takes the single-plan path.
        If n > 0 Then Mainpr.D13(11, n - 1).Value = True

        Finally
        ' The Finally block closes the reader and connection even when a field read or addition
        ' throws, though the exception still leaves Step1 before the totals below are set.
        If rdr IsNot Nothing Then rdr.Close()
        acp.Close()
        acp.Dispose()
        End Try
        acp = Nothing

        ' Earlier policies are read only after the first connection is closed; their sums land in
        ' the _P boxes used by the three lines that follow.
        AddPreviousPolicies()

        ' Grand totals: current proposals plus earlier policies, e.g. 500000 + 200000 gives
        ' 700000.
        txtTSA_T.Text = Val(txtTSA_C.Text) + Val(txtTSA_P.Text)

        txtTACCSA_T.Text = Val(txtTACCSA_C.Text) + Val(txtTACCSA_P.Text)

        txtTTRSA_T.Text = Val(txtTTRSA_C.Text) + Val(txtTTRSA_P.Text)

        txtTCIRSA_T.Text = Val(txtTCIRSA_C.Text) + Val(txtTCIRSA_P.Text)


    End Sub

    ''' <summary>
    ''' Sums the sums assured of the customer's earlier policies, matched on Xcsrno = m.CSRNO, into
    ''' the _P boxes, reading through the m.strConnAgent connection rather than the one Step1 uses.
    ''' </summary>
    Private Sub AddPreviousPolicies()
        ' Zeroing first means each call reflects only the current EarlierPolicies rows.
        txtTSA_P.Text = "0"
        txtTACCSA_P.Text = "0"
        txtTTRSA_P.Text = "0"
        txtTCIRSA_P.Text = "0"

        Dim xSql As String
        xSql = "select * from EarlierPolicies where  Xcsrno=" & m.CSRNO

        Dim cmd As OleDbCommand = Nothing
        Dim conx As OleDbConnection
        Dim dbrd As OleDbDataReader = Nothing

        conx = New OleDbConnection(m.strConnAgent)
        Try
        If conx.State = ConnectionState.Closed Then conx.Open()

        cmd = New OleDbCommand(xSql, conx)
        dbrd = cmd.ExecuteReader

        Do While dbrd.Read

            txtTSA_P.Text = Val(txtTSA_P.Text) + dbrd("xBaseSA")

            ' A DBNull accident, term or CIR sum counts as zero, so a policy lacking that rider
            ' still adds its base sum.
            If IsDBNull(dbrd("xaccsa")) = True Then
                txtTACCSA_P.Text = Val(txtTACCSA_P.Text) + 0
            Else
                txtTACCSA_P.Text = Val(txtTACCSA_P.Text) + dbrd("xAccSA")
            End If

            If IsDBNull(dbrd("Xtrsa")) = True Then
                txtTTRSA_P.Text = Val(txtTTRSA_P.Text) + 0
            Else
                txtTTRSA_P.Text = Val(txtTTRSA_P.Text) + dbrd("Xtrsa")
            End If

            If IsDBNull(dbrd("xcirsa")) = True Then
                txtTCIRSA_P.Text = Val(txtTCIRSA_P.Text) + 0
            Else
                txtTCIRSA_P.Text = Val(txtTCIRSA_P.Text) + dbrd("xCIRSA")
            End If

        Loop
        Finally
        ' Reader, command and connection are released in Finally whether or not a read fails.
        If dbrd IsNot Nothing Then dbrd.Close()
        If cmd IsNot Nothing Then cmd.Dispose()
        cmd = Nothing

        conx.Close()
        conx.Dispose()
        End Try
        conx = Nothing

    End Sub

    ''' <summary>
    ''' Validates the selection made in the grid and opens the presentation; it depends on Step1
    ''' having filled Mainpr.D13 and the _T totals.
    ''' </summary>
    Sub Step2()
        Dim xCount As Integer = 0
        Dim n As Integer = 0
        Dim i As Integer = 0
        ' Counts ticked rows across the whole grid into m.typepage.
        For i = n To Mainpr.D13.Rows.Count - 1
            If Mainpr.D13.Rows(i).Cells(11).Value = True Then xCount = xCount + 1
        Next
        m.typepage = xCount


        ' Limit checks only warn and colour the total red; processing continues. Thresholds are
        ' 5,000,000 for accident, 2,500,000 for term rider and 500,000 for CIR.
        If Val(txtTACCSA_T.Text) > 5000000 Then
            MsgBox("Accident Sum Assured is more then 50,00,000.", vbInformation, m.strCompany)
            txtTACCSA_T.ForeColor = Color.Red
        End If

        If Val(txtTTRSA_T.Text) > 2500000 Then
            MsgBox("Term Rider Sum Assured is more then 25,00,000.", vbInformation, m.strCompany)
            txtTTRSA_T.ForeColor = Color.Red
        End If

        If Val(txtTCIRSA_T.Text) > 500000 Then
            MsgBox("CIR Sum Assured is more then 5,00,000.", vbInformation, m.strCompany)
            txtTCIRSA_T.ForeColor = Color.Red
        End If

        ' A non-numeric slab stops everything here with a prompt, before any table is changed.
        If IsNumeric(ComboTaxRate.Text) Then

            ' The key arrays get indices 0 to 102 and are cleared for 0 to 100; each ticked row's
            ' keys are stored at that row's own index.
            ReDim m.xxPSRNO1(102), m.xxCSRNO(102), m.xxPSRNO2(102)
            Dim k As Integer = 0
            For k = 0 To 100
                m.xxPSRNO1(k) = ""
                m.xxPSRNO2(k) = ""
                m.xxCSRNO(k) = 0


            Next

            m.PFP = 0
            Dim PNo As Integer = 0
            Dim bPNoDone As Boolean = False
            ' Walks every row but the last; PNo ends as the index of the last ticked row with a
            ' PSRNO1, e.g. ticks on rows 0 and 2 leave m.PFP = 2 and keys stored at indices 0 and
            ' 2.
            Do While m.PFP < Mainpr.D13.RowCount - 1
                If Not IsNothing(Mainpr.D13(7, m.PFP).Value) Then
                    If Mainpr.D13(11, m.PFP).Value = True Then
                        PNo = m.PFP
                        m.xxPSRNO1(m.PFP) = Mainpr.D13(7, m.PFP).Value
                        m.xxPSRNO2(m.PFP) = Mainpr.D13(8, m.PFP).Value
                        m.xxCSRNO(m.PFP) = Mainpr.D13(9, m.PFP).Value
                        bPNoDone = True
                    End If
                End If
                m.PFP = m.PFP + 1
            Loop
            m.PFP = PNo
            ' bPNoDone is true only if at least one ticked row has keys; otherwise the user is
            ' asked to tick a plan.
            If bPNoDone = True Then
                Dim c As Integer = -1
                Dim n1 As Integer = 0
                Dim Selected_row As Integer = 0
                ' Recounts the ticked rows in n1 and remembers the last one; exactly one takes the
                ' single path with that row, any other count takes the multi path.
                Do While c < Mainpr.D13.RowCount - 1
                    c = c + 1
                    If Not IsNothing(Mainpr.D13(7, c).Value) Then
                        If Mainpr.D13(11, c).Value = True Then

                            Selected_row = c
                            n1 = n1 + 1
                        End If

                    End If
                Loop
                If n1 <> 1 Then
                    EnterMulti()
                    ' A bad plan code in EnterMulti leaves the presentation closed; rows already
                    ' inserted stay in singledoublepresentations.
                    If MultiInputFailed Then Exit Sub
                Else
                    Call EnterSingle(Selected_row)
                End If


                If IsNumeric(ComboTaxRate.Text) Then
                    ' An already open presentation is closed first so Show builds it again from
                    ' the rewritten tables.
                    If GeneratePresentation.Visible = True Then
                        GeneratePresentation.Close()
                    End If

                    m.TaxSlabSaved = ComboTaxRate.Text
                    If n1 <> 1 Then
                        ' In multi mode a serial number must be allocated and linked to the
                        ' selected plans before the presentation is shown.
                        m.MultiBit = "Y"
                        InitialiseComboControls()
                        GeneratePresentation.Show()
                    Else
                        m.MultiBit = "N"
                        GeneratePresentation.Show()
                    End If

                Else
                    MsgBox("Please enter valid income tax slab", vbInformation, m.strCompany)
                    ComboTaxRate.Focus()
                End If
            Else
                MsgBox("Please select a plan in the right most column", vbInformation, m.strCompany)
            End If
        Else
            MsgBox("Please enter valid income tax slab", vbInformation, m.strCompany)
            ComboTaxRate.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Appends the next serial number, one more than the current maximum, or 1 when the table is
    ''' empty or the maximum is DBNull; with a maximum of 7 it inserts 8.
    ''' </summary>
    Private Sub AddSerialNumberToControlTable()
        Dim FirstFreeSerialNumber As Integer = 0
        'get last number from table
        Dim strsqlSelect As String
        Dim accSelect As OleDbConnection
        Dim cmdSelect As OleDbCommand
        Dim cmdInsert As OleDbCommand
        Dim rdr As OleDbDataReader

        accSelect = New OleDbConnection(m.strConnXLDB)
        strsqlSelect = "select Max(comboserialnumber) as LastNumber from CombocontrolserialnumberTable"


        If accSelect.State = ConnectionState.Closed Then
            accSelect.Open()
        End If
        cmdSelect = New OleDbCommand(strsqlSelect, accSelect)
        rdr = cmdSelect.ExecuteReader
        rdr.Read()
        FirstFreeSerialNumber = (If(IsDBNull(rdr("LastNumber")) = False, CInt(rdr("Lastnumber") + 1), 1))
        'insert new number 




        strsqlSelect = "insert into Combocontrolserialnumbertable (ComboserialNumber) values ( " & FirstFreeSerialNumber & ")"
        cmdInsert = New OleDbCommand(strsqlSelect, accSelect)
        cmdInsert.ExecuteNonQuery()
        'end
        accSelect.Close()
        accSelect.Dispose()
        accSelect = Nothing

        cmdSelect.Dispose()
        cmdSelect.Dispose()
        cmdInsert.Dispose()

        cmdInsert = Nothing

    End Sub

    ''' <summary>
    ''' Returns the smallest serial number whose use status is null or empty. Right after
    ''' AddSerialNumberToControlTable this is at most the number just added, but an older unmarked
    ''' number is returned first: with 1 to 8 present and only 5 and 8 unmarked, it gives 5.
    ''' </summary>
    Private Function GetUnUsedSerialNumber()
        Dim FirstUnusedSerialNumber As Integer = 0
        'get first unused  number from table
        Dim strsqlSelect As String
        Dim accSelect As OleDbConnection
        Dim cmdSelect As OleDbCommand
        Dim rdr As OleDbDataReader
        strsqlSelect = "select min(comboserialNumber)  as FirstAvailableNumber  from Combocontrolserialnumbertable where isnull(combousestatus) or combousestatus = ''"
        accSelect = New OleDbConnection(m.strConnXLDB)

        If accSelect.State = ConnectionState.Closed Then
            accSelect.Open()
        End If
        cmdSelect = New OleDbCommand(strsqlSelect, accSelect)
        rdr = cmdSelect.ExecuteReader
        rdr.Read()
        FirstUnusedSerialNumber = rdr("firstavailablenumber")
        accSelect.Close()
        accSelect.Dispose()
        accSelect = Nothing
        cmdSelect.Dispose()
        cmdSelect = Nothing
        Return FirstUnusedSerialNumber

    End Function

    ''' <summary>
    ''' Stamps every row of singledoublepresentations with the serial number and copies each row's
    ''' keys into combocontrolandPresentationLinker. The update has no filter, so it relies on
    ''' EnterMulti having left only the current selection in that table.
    ''' </summary>
    Private Sub BuildPresentationAndComboControlLinker(ByVal FirstUnusedSerialNumber)
        'first update the table with new serial number
        Dim strsql As String
        'update singleDoublepresentations with the serialnumber
        strsql = "update singledoublepresentations set controlserialnumber=" & FirstUnusedSerialNumber

        Dim accUpdate As OleDbConnection
        Dim cmdUpdate As OleDbCommand
        accUpdate = New OleDbConnection(m.strConnXLDB)

        If accUpdate.State = ConnectionState.Closed Then
            accUpdate.Open()
        End If
        cmdUpdate = New OleDbCommand(strsql, accUpdate)
        cmdUpdate.ExecuteNonQuery()
        cmdUpdate.Dispose()
        cmdUpdate = Nothing

        'now copy from singledoublepresentation with serial number to comboandpresentationlinker

        strsql = "insert into combocontrolandPresentationLinker(ComboSerialNumber, PSRNo1, PSRNo2, csrno) select controlserialnumber, xpsrno1, xpsrno2, xcsrno from singledoublepresentations"
        Dim cmdInsert As OleDbCommand
        cmdInsert = New OleDbCommand(strsql, accUpdate)
        cmdInsert.ExecuteNonQuery()
        cmdInsert.Dispose()
        cmdInsert = Nothing

        accUpdate.Close()
        accUpdate.Dispose()
        accUpdate = Nothing

    End Sub

    ''' <summary>
    ''' Runs the allocation in a fixed order: append a number, take the lowest unused one, link the
    ''' selected plans to it, then mark it Used so a later call will not hand it out again.
    ''' </summary>
    Private Sub InitialiseComboControls()

        'insert a new number in Comtrolserialnumber table in singleanddouble
        '    presentationdatabase is the maximum serial number avaialbe there + 1


        AddSerialNumberToControlTable()

        'get first unused  number from table
        Dim FirstUnusedSerialNumber As Integer
        FirstUnusedSerialNumber = GetUnUsedSerialNumber()
        BuildPresentationAndComboControlLinker(FirstUnusedSerialNumber)

        Dim strsql As String
        strsql = "update Combocontrolserialnumbertable set combousestatus = 'Used' where comboserialNumber=" & FirstUnusedSerialNumber

        Dim accSingleDouble As OleDbConnection
        accSingleDouble = New OleDbConnection(m.strConnXLDB)

        If accSingleDouble.State = ConnectionState.Closed Then
            accSingleDouble.Open()
        End If
        Dim cmd As OleDbCommand
        cmd = New OleDbCommand(strsql, accSingleDouble)
        cmd.ExecuteNonQuery()
        accSingleDouble.Close()
        accSingleDouble.Dispose()
        accSingleDouble = Nothing
        cmd.Dispose()
        cmd = Nothing

    End Sub

    ''' <summary>
    ''' Rebuilds singledoublepresentations from every ticked grid row that has a PSRNO1, one insert
    ''' per row, each on its own connection.
    ''' </summary>
    Private Sub EnterMulti()
        Dim i As Integer
        Dim strDel As String = ""

        MultiInputFailed = False
        ' The table is emptied first, so after this call it holds only the current selection.
        strDel = "delete from singledoublepresentations "
        Dim accDel As OleDbConnection
        Dim cmdDEL As OleDbCommand
        accDel = New OleDbConnection(m.strConnXLDB)
        If accDel.State = ConnectionState.Closed Then
            accDel.Open()
        End If
        cmdDEL = New OleDbCommand(strDel, accDel)
        cmdDEL.ExecuteNonQuery()
        accDel.Close()
        i = -1
        Dim rowPsrNo1, rowPsrNo2, xPlanCode, xSA As String
        Dim xcsr, xPolterm, xPPT As Integer

        Dim xEntryAge As Integer
        Do While i < Mainpr.D13.RowCount - 1
            i = i + 1

            If Not IsNothing(Mainpr.D13(7, i).Value) Then

                If Mainpr.D13(11, i).Value = True Then

                    rowPsrNo1 = Mainpr.D13(7, i).Value
                    rowPsrNo2 = Mainpr.D13(8, i).Value
                    xcsr = Val(Mainpr.D13(9, i).Value)
                    ' Column 0 is split by fixed positions: "159-20-15" gives plan "159", policy
                    ' term 20 and premium term 15. A two-digit code such as "41-20-15" yields
                    ' "41-", which fails IsNumeric below.
                    xPlanCode = Mid(Mainpr.D13(0, i).Value, 1, 3)
                    xPolterm = Val(Mid(Mainpr.D13(0, i).Value, 5, 2))
                    xPPT = Val(Mid(Mainpr.D13(0, i).Value, 8, 2))
                    xSA = Mainpr.D13(1, i).Value
                    ' The age comes from GetEntryAge as text and is converted to Integer on
                    ' assignment, so non-numeric text raises an exception here.
                    xEntryAge = GetEntryAge(rowPsrNo1, rowPsrNo2, xcsr)

                    If IsNumeric(xPlanCode) Then
                        Dim strins As String
                        strins = "insert into singledoublepresentations(xpsrno1, xpsrno2, xcsrno, xplancode, xpolterm, xppt,xsa,xentryAge) values("
                        strins = strins & "?, ?, ?, ?, ?, ?, ?, ?)"
                        Dim acin As OleDbConnection

                        acin = New OleDbConnection(m.strConnXLDB)
                        If acin.State = ConnectionState.Closed Then
                            acin.Open()
                        End If

                        Dim cmdins As OleDbCommand
                        cmdins = New OleDbCommand(strins, acin)
                        cmdins.Parameters.AddWithValue("?", If(rowPsrNo1, ""))
                        cmdins.Parameters.AddWithValue("?", If(rowPsrNo2, ""))
                        cmdins.Parameters.AddWithValue("?", xcsr)
                        cmdins.Parameters.AddWithValue("?", xPlanCode)
                        cmdins.Parameters.AddWithValue("?", xPolterm)
                        cmdins.Parameters.AddWithValue("?", xPPT)
                        ' The sum assured text is passed through Val, so an empty cell is stored
                        ' as 0.
                        cmdins.Parameters.AddWithValue("?", Val(xSA))
                        cmdins.Parameters.AddWithValue("?", xEntryAge)

                        cmdins.ExecuteNonQuery()
                        acin.Close()
                        acin.Dispose()

                        acin = Nothing
                        cmdins.Dispose()
                        cmdins = Nothing


                    Else
                        ' Stops at the first bad row and flags the failure so Step2 returns.
                        MsgBox("Enter Multi : Input to Presentation", vbInformation, m.strCompany)
                        MultiInputFailed = True
                        Exit Sub
                    End If
                End If
            End If

        Loop

    End Sub

    ''' <summary>
    ''' Same rebuild as EnterMulti for one grid row, which Step2 passes as the index of the only
    ''' ticked row; it also copies that row's name to m.Name.
    ''' </summary>
    Private Sub EnterSingle(ByVal Gridrow)

        Dim strDel As String = ""

        ' Clearing first leaves the table holding only this one plan.
        strDel = "delete from singledoublepresentations "
        Dim accDel As OleDbConnection
        Dim cmdDEL As OleDbCommand
        accDel = New OleDbConnection(m.strConnXLDB)
        If accDel.State = ConnectionState.Closed Then
            accDel.Open()
        End If
        cmdDEL = New OleDbCommand(strDel, accDel)
        cmdDEL.ExecuteNonQuery()
        accDel.Close()

        Dim rowPsrNo1, rowPsrNo2, xPlanCode, xSA As String
        Dim xcsr, xPolterm, xPPT As Integer

        Dim xEntryAge As Integer

        rowPsrNo1 = Mainpr.D13(7, Gridrow).Value
        rowPsrNo2 = Mainpr.D13(8, Gridrow).Value
        xcsr = Val(Mainpr.D13(9, Gridrow).Value)
        ' Uses the same fixed positions as EnterMulti to split column 0 into plan code, policy
        ' term and premium term.
        xPlanCode = Mid(Mainpr.D13(0, Gridrow).Value, 1, 3)
        xPolterm = Val(Mid(Mainpr.D13(0, Gridrow).Value, 5, 2))
        xPPT = Val(Mid(Mainpr.D13(0, Gridrow).Value, 8, 2))
        xSA = Mainpr.D13(1, Gridrow).Value

        xEntryAge = GetEntryAge(rowPsrNo1, rowPsrNo2, xcsr)
        m.Name = Mainpr.D13(10, Gridrow).Value
        If IsNumeric(xPlanCode) Then
            Dim strins As String
            strins = "insert into singledoublepresentations(xpsrno1, xpsrno2, xcsrno, xplancode, xpolterm, xppt,xsa,xentryAge) values("
            strins = strins & "?, ?, ?, ?, ?, ?, ?, ?)"
            Dim acin As OleDbConnection

            acin = New OleDbConnection(m.strConnXLDB)
            If acin.State = ConnectionState.Closed Then
                acin.Open()
            End If

            Dim cmdins As OleDbCommand
            cmdins = New OleDbCommand(strins, acin)
            cmdins.Parameters.AddWithValue("?", If(rowPsrNo1, ""))
            cmdins.Parameters.AddWithValue("?", If(rowPsrNo2, ""))
            cmdins.Parameters.AddWithValue("?", xcsr)
            cmdins.Parameters.AddWithValue("?", xPlanCode)
            cmdins.Parameters.AddWithValue("?", xPolterm)
            cmdins.Parameters.AddWithValue("?", xPPT)
            cmdins.Parameters.AddWithValue("?", Val(xSA))
            cmdins.Parameters.AddWithValue("?", xEntryAge)

            cmdins.ExecuteNonQuery()
            cmdins.Dispose()
            cmdins = Nothing
            acin.Close()
            acin.Dispose()

            acin = Nothing

        Else
            MsgBox("Enter Single : Input to Presentation", vbInformation, m.strCompany)
        End If
    End Sub
    ''' <summary>
    ''' Runs the entryage query by the three keys and reads one row, but the value returned is the
    ''' current text of Mainpr.txtEntryAge, so every plan in a multi selection gets the same entry
    ''' age.
    ''' </summary>
    Private Function GetEntryAge(ByVal xpsrno1, ByVal xpsrno2, ByVal xcsrno)
        Dim xAge As String

        Dim cmdlaset As OleDbCommand
        Dim accset As OleDbConnection
        Dim strsql As String = "select entryage from inputtopresentation where psrno1=? and psrno2 =? and csrno=?"
        accset = New OleDbConnection(m.strConnXLDB)

        If accset.State = ConnectionState.Closed Then
            accset.Open()
        End If

        cmdlaset = New OleDbCommand(strsql, accset)
        cmdlaset.Parameters.AddWithValue("?", Convert.ToString(xpsrno1))
        cmdlaset.Parameters.AddWithValue("?", Convert.ToString(xpsrno2))
        cmdlaset.Parameters.AddWithValue("?", xcsrno)
        Dim rdr As OleDbDataReader
        rdr = cmdlaset.ExecuteReader()
        rdr.Read()
        xAge = Mainpr.txtEntryAge.Text
        GetEntryAge = xAge
        rdr.Close()
        cmdlaset.Dispose()
        accset.Close()
        accset.Dispose()

    End Function


    Sub Step3()


    End Sub


End Module
