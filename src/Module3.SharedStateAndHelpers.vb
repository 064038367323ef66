' Keeps the program's working values as Public Shared fields of class q inside Module3, so every
' form and routine reads and writes one process-wide copy; a few helpers that use them sit
' alongside. The fields get their starting values once, when q is first used, and the three
' connection strings are built from Application.StartupPath at that moment. CalculateAge turns a
' birth date and a current date, each passed as separate day, month and year integers, into whole
' years under three counting rules. ChkDate checks a day-month-year text date and shows a message
' box when the month or day is out of range. filldgv1_A opens a Jet OLE DB connection with
' strConnXLDB and copies every row of the customernameandaddress table straight into the DGV1 grid
' on Form2A.
Imports System.Data.OleDb
Partial Module Module3
    Partial Class q

        ''' <summary>
        ''' Each of these fields has one copy for the whole process, so a value written by one form
        ''' is what every later reader sees until something overwrites it; nothing in this class
        ''' resets them after start-up, so the order in which code fills and reads them matters.
        ''' </summary>
        Public Shared DesignerPlanInPresentation As String = ""
        Public Shared WithFABorNOT As String = ""
        Public Shared DABrate814 As Double = 0


        Public Shared DABrate815 As Double = 0
        Public Shared RRNetOutgo As Double = 0
        Public Shared RRNetReceipt As Double = 0
        Public Shared DesignerPlanPSRNo As Integer = 0
        Public Shared DesignerPlanPropName As String = ""
        Public Shared strCompany As String = "Example Solutions"
        Public Shared fromAgeH_humsafar As Integer = 0
        Public Shared fromAgeW_humsafar As Integer = 0
        Public Shared PlannedCashH_humsafar As Double = 0
        Public Shared PlannedCashW_humsafar As Double = 0
        Public Shared NetReceipt_humsafar As Double = 0
        Public Shared ArogyaNaturalRisk As Double = 0
        Public Shared ArogyaAccidentalRisk As Double = 0
        Public Shared ArogyaTPremium As Double = 0
        Public Shared PIname As String = ""
        Public Shared PIdob As String = ""
        Public Shared PIage As Integer = 0
        Public Shared agePI As Integer = 0
        Public Shared PtotPrm As Double = 0
        Public Shared ParentsIncluded As Boolean = False
        Public Shared ParentsCoveredMoreThan60 As Boolean = False
        Public Shared JeevanSeltavexSPforSeltavexAarogya As Double = 0
        Public Shared AnnualPensionForSeltavexAarogya As Double = 0
        Public Shared TotalOutGo89 As Double = 0
        Public Shared TotalReceipt89 As Double = 0
        Public Shared PIsurgical As Double = 0
        Public Shared PIHCB As Double = 0
        Public Shared wifeHCB As Double = 0
        Public Shared wifesurgical As Double = 0
        Public Shared wifename As String = ""
        Public Shared child1HCB As Double = 0
        Public Shared Child1Name As String = ""
        Public Shared Child1Surgical As Double = 0
        Public Shared Child2HCB As Double = 0
        Public Shared Child2Name As String = ""
        Public Shared Child2Surgical As Double = 0
        Public Shared FatherHCB As Double = 0
        Public Shared FatherName As String = ""
        Public Shared FatherSurgical As Double = 0
        Public Shared MotherHCB As Double = 0
        Public Shared MotherName As String = ""
        Public Shared MotherSurgical As Double = 0
        Public Shared FatherinlawHCB As Double = 0
        Public Shared FatherinlawName As String = ""
        Public Shared FatherinlawSurgical As Double = 0
        Public Shared MotherinlawHCB As Double = 0
        Public Shared MotherinlawName As String = ""
        Public Shared MotherinlawSurgical As Double = 0
        Public Shared Name_txt As String = ""
        Public Shared PInametitle As String = ""
        ''' <summary>
        ''' Dates of birth in this class are held as text and ages mostly as Integer, but this
        ''' AR-prefixed trio keeps the age as text too, so moving an age between PIage and ARPIage
        ''' relies on Visual Basic's implicit string-number conversion.
        ''' </summary>
        Public Shared ARPIname As String = ""
        Public Shared ARPIage As String = ""
        Public Shared ARPIDOB As String = ""

        ''' <summary>
        ''' The Selected* strings start as "" and the numbers as 0, so code that reads them before a
        ''' selection is stored gets empty text or zero rather than an error.
        ''' </summary>
        Public Shared SelectedQualification As String = ""
        Public Shared SelectedAgeType As String = ""
        Public Shared SelectedAgeStandard As String = ""
        Public Shared SelectedClaimUnderwriting As String = ""
        Public Shared SelectedClaimClass As String = ""
        Public Shared SelectedAvailCat As String = ""
        Public Shared SelectedAvailClass As String = ""
        Public Shared SelectedReportType As String = ""
        Public Shared SelectedSpecialReport As String = ""
        Public Shared SelectedFemaleCategory As String = ""
        Public Shared SelectedTittle As String = ""
        Public Shared SelectedName As String = ""
        Public Shared SelectedToday As String = ""
        Public Shared SelectedDOB As String = ""
        Public Shared SelectedFemaleAge As Integer = 0
        Public Shared SelecgtedFemaleSumAtRisk As Double = 0
        Public Shared SelectedPlanCode As String = ""
        Public Shared SelectedPlanName As String = ""
        Public Shared SelectedPolTerm As Integer = 0
        Public Shared SelectedPPTerm As Integer = 0
        Public Shared SelectedSA As Double = 0
        Public Shared SelectedPreviousSA As Double = 0
        Public Shared SelectedCISA As Double = 0
        Public Shared SelectedTermRiderSA As Double = 0
        Public Shared SelectedPWBsa As Double = 0
        Public Shared SelectedSex As String = ""
        ''' <summary>
        ''' Built once, when q is initialized, by appending the database file name to
        ''' Application.StartupPath, so the .mdb file has to sit in the executable's folder;
        ''' filldgv1_A opens its connection with this string.
        ''' </summary>
        Public Shared strConnXLDB As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        ''' <summary>
        ''' Same text as strConnXLDB and ConnStringAVO further down, but each is a separate field,
        ''' so editing one of them leaves the others unchanged.
        ''' </summary>
        Public Shared strConnAgent As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"


#Region "Quotation Header Data - Property Declatations"

    ''' <summary>
    ''' The region markers only group lines in the editor; despite the shallower indentation, these
    ''' and all later fields are still shared members of class q, because End Class comes after
    ''' them.
    ''' </summary>
    Public Shared AnnualSalary As Double = 0
    Public Shared Age As Integer = 0
    Public Shared sex As String = ""

    ''' <summary>
    ''' Despite the txt prefix these are Double fields, not controls; assigning text to them goes
    ''' through implicit numeric conversion, and text that is not numeric raises
    ''' InvalidCastException at the assignment.
    ''' </summary>
    Public Shared txtBPyM As Double = 0
    Public Shared txtBPtaxableM As Double = 0
    Public Shared txtDAyM As Double = 0
    Public Shared txtDAtaxableM As Double = 0
    Public Shared txtHRAyM As Double = 0
    Public Shared txtHRAtaxableM As Double = 0
    Public Shared txtCONVyM As Double = 0
    Public Shared txtOtherAllYM As Double = 0

    Public Shared txtBPtaxableNetM As Double = 0
    Public Shared txtDAtaxableNetM As Double = 0
    Public Shared txtHRAtaxableNetM As Double = 0
    Public Shared txtCONVTaxableNetM As Double = 0
    Public Shared txtOAtaxableNetM As Double = 0
    Public Shared txtOStaxableNetM As Double = 0
    Public Shared txttotalM As Double = 0

    ''' <summary>
    ''' Kept as text, unlike the Integer CSRNO below and DesignerPlanPSRNo above.
    ''' </summary>
    Public Shared PSRNO1 As String = ""
    Public Shared PSRNO2 As String = ""

#End Region

    Public Shared CSRNO As Integer = 0
    Public Shared SavedSex As String = ""

    Public Shared DesignName As String = ""
    Public Shared DesignNameTitle As String = ""
    Public Shared DesignAddress As String = ""
    Public Shared DesignMobile As String = ""
    Public Shared DesignEmailId As String = ""
    Public Shared DesignEntryAge As String = ""
    ''' <summary>
    ''' DesignEntryAge is text while these from/to ages are Integer, and
    ''' DesignAgeWhenPremiumOutgoIsZero further down is Double, so values copied between them are
    ''' converted on assignment.
    ''' </summary>
    Public Shared DesignFromAge As Integer = 0
    Public Shared DesignToAge As Integer = 0
    Public Shared DesignCashFlowAmount As Double = 0
    Public Shared DesignDayOneNRiskCover As Double = 0
    Public Shared DesignDayOneARiskCover As Double = 0
    Public Shared DesignAgeUpTOwhichRCincreases As Integer = 0
    Public Shared DesignMaxNRiskCover As Double = 0
    Public Shared DesignMaxARiskCover As Double = 0
    Public Shared DesignYlyPrmOutgobeforeOnSetofMaturities As Double = 0
    Public Shared DesignAgeWhenPremiumOutgoIsZero As Double = 0
    Public Shared DesignDocNameForPrint As String = ""

    Public Shared Child_Age As String = ""

    Public Shared AgentFName As String = ""
    Public Shared AgentMname As String = ""
    Public Shared AgentLName As String = ""

    Public Shared AgentEMail As String = ""
    Public Shared AgentMobile As String = ""
    Public Shared AgentTelephone As String = ""
    Public Shared AgentTelephone2 As String = ""
    Public Shared AgentTelephone3 As String = ""
    Public Shared AgentAddress1 As String = ""
    Public Shared AgentAddress2 As String = ""
    Public Shared AgentAddress3 As String = ""
    Public Shared Agentpincode As String = ""

    Public Shared AgentCompany As String = ""
    Public Shared AgentWebSite As String = ""

    Public Shared m_brm As String = ""
    Public Shared m_chm As String = ""
    Public Shared m_DisC As String = ""
    Public Shared m_DivM As String = ""
    Public Shared m_Lic As String = ""
    Public Shared m_Lirt As String = ""

    Public Shared m_mdrt As String = ""
    Public Shared m_mdrtnew1 As String = ""
    Public Shared m_mdrtnew2 As String = ""
    Public Shared m_zonM As String = ""
    Public Shared SaralBimaShakti As Boolean = False
#Region "For JeevanSaral"
    Public Shared xxname As String = ""
    Public Shared xxDOB As String = ""
    Public Shared xxAgeNBD As Integer = 0
    Public Shared xxAgeLBD As Integer = 0

    Public Shared xxCashFlowReqd As Double = 0
    Public Shared xxFromAge As Integer = 0
    Public Shared xxToAge As Integer = 0
    Public Shared xxABamount As Double = 0
    Public Shared xxPPTfrom As Integer = 0
    Public Shared xxPPTto As Integer = 0
    ''' <summary>
    ''' T05 starts as a 1x1x1 array, so T05(0,0,0) reads 0 before anything replaces it, and any
    ''' other index throws IndexOutOfRangeException until the array is re-dimensioned.
    ''' </summary>
    Public Shared T05(,,) As Double = New Double(0, 0, 0) {}
    Public Shared NewSystemTPrate05 As Double = 0
    Public Shared NewSystemTPrate164 As Double = 0
    Public Shared NewSystemTPrate190 As Double = 0
#End Region
    Public Shared RetireAndRelexMultiPlus As Boolean = False

    Public Shared ProsName As String = ""
    Public Shared ProsDOB As String = ""
    Public Shared ProsAge As Integer = 0
    Public Shared ProsCFrequired As Double = 0
    Public Shared ProsFromAge As Integer = 0
    Public Shared ProsToAge As Integer = 0
    Public Shared RetireAndRelax165SF As Boolean = False
    Public Shared Plan165TermChosen As Integer = 0
    ''' <summary>
    ''' MinusArray and JSMatV start with one element each, index 0 holding 0; reading a higher index
    ''' fails until they are resized.
    ''' </summary>
    Public Shared MinusArray() As Double = New Double(0) {}
    Public Shared JSMatV() As Double = New Double(0) {}
    Public Shared NewSystemJSMatV As Double = 0
    Public Shared xLoginId As String = ""
    Public Shared xRelationship As String = ""
    Public Shared xTitle As String = ""
    Public Shared xName As String = ""
    Public Shared xEntryDate As String = ""
    Public Shared xDOB As String = ""
    Public Shared xAge As Integer = 0
    Public Shared xOccpation As String = ""
    Public Shared xGoal As String = ""
    Public Shared WorkingBegun As Boolean = False

    Public Shared xHLVvalue As Double = 0
    Public Shared xIprotectValue As Double = 0
    Public Shared xEprotectValue As Double = 0
    Public Shared xProtectionYears As Integer = 0
    Public Shared xLBD As Integer = 0

    Public Shared xMLYprm165 As Double = 0
    Public Shared x165LoyaltyRate As Double = 0

    Public Shared Forname As String = ""
    Public Shared ForNameTitle As String = ""
    Public Shared ForRelationship As String = ""
    Public Shared zName As String = ""
    Public Shared zAge As Integer = 0
    Public Shared zRelationship As String = ""
    Public Shared zGoal As String = ""
    Public Shared zFundRequired As Double = 0
    Public Shared zPensionRequired As Double = 0
    Public Shared zPensionType As String = ""
    Public Shared zCoverRequired As Double = 0
    Public Shared zYears As Integer = 0
    ''' <summary>
    ''' These are independent Booleans, all starting False; nothing in this class keeps only one of
    ''' the DueReport_* or Report_* flags True at a time.
    ''' </summary>
    Public Shared DueReport_Location As Boolean = False
    Public Shared DueReport_Name As Boolean = False
    Public Shared DueReport_Normal As Boolean = False
    Public Shared Agent_Id As Integer = 0
    Public Shared Report_DOC As Boolean = False
    Public Shared Report_Location As Boolean = False
    Public Shared Report_Name As Boolean = False
    Public Shared Report_Normal As Boolean = False
    Public Shared CusCodeForFamHealthHistory As Integer = 0
    Public Shared NameTitleforHealthHistory As String = ""
    Public Shared NameForHealthHistory As String = ""
    Public Shared FamilyCode As Integer = 0

#Region "For FRM AG"
    Public Shared Famadd01 As String = ""
    Public Shared Famstreetcol As String = ""
    Public Shared FamCity As String = ""
    Public Shared FamPinCode As String = ""
#End Region
#Region "Policy Master FRM 07 A/B"
    Public Shared SAinPM As Double = 0
    ''' <summary>
    ''' Dates in this group are split into day, month and year Integers, the same shape as the six
    ''' date arguments CalculateAge takes.
    ''' </summary>
    Public Shared DOCddinPM As Integer = 0
    Public Shared DOCMMinPM As Integer = 0
    Public Shared DOCYYYYinPM As Integer = 0
    Public Shared DOBddinPM As Integer = 0
    Public Shared DOBMMinPM As Integer = 0
    Public Shared DOBYYYYinPM As Integer = 0
    Public Shared CustomerName As String = ""
    Public Shared CustomerNameTitle As String = ""
    Public Shared CustomerPolicyNumber As String = ""
    Public Shared PolTerm As Integer = 0
    Public Shared FromPolicyMaster As Boolean = False
#End Region
#Region "Schedule M And N 00"
    Public Shared TaxOption As Double = 0
#End Region

    Public Shared Disclaimer As String = "DISCLAIMER: The above information is to the best of my knowledge.  However, customers are advised in their own interest to validate this with the LIC of India.  I would be in no way liable for any material discrepancy in the figures and facts as above and would not  be responsible for any loss or damage arising out of the decisions taken based on these figures."

    Public Shared docDD As String = (New Date).Day
    Public Shared docMM As String = (New Date).Month
    Public Shared docYYYY As String = (New Date).Year


    Public Shared forQquoteNo As Integer = 0
    Public Shared forQnameTitle As String = ""
    Public Shared forQname As String = ""
    Public Shared forQDOB As String = ""
    Public Shared forQageNBD As Double = 0
    Public Shared forQageLBD As Double = 0
    Public Shared NegativeNetCashValue As Double = 0
    Public Shared PositiveNetCashValue As Double = 0
    Public Shared StatusCode As String = ""

    Public Shared CustomerDOB As String = ""
    Public Shared ClubAgencyCodeForLapsation As String = ""
    ''' <summary>
    ''' Three one-element arrays of different types; nothing here ties their lengths together, so
    ''' resizing one leaves the others at a single element.
    ''' </summary>
    Public Shared LapsedFinYear() As String = New String(0) {}
    Public Shared LapsedSA() As Double = New Double(0) {}
    Public Shared LapsedLives() As Integer = New Integer(0) {}
    Public Shared DOBforPBW As String = ""
    Public Shared AgeforPWB As Integer = 0
    Public Shared cuscode As String = String.Empty
    Public Shared xtaxrate As Double = 0
    Public Shared FinancialYear As String = ""

    Public Shared JeevanSaralGrowthRate As Double = 0
    Public Shared PolTerm189 As Integer = 0
    Public Shared panchamritage As String = ""
    Public Shared panchamritterm As Integer = 1
    Public Shared PanchamritModalPension As Double = 0
    Public Shared PanchAmritSinglePremium As Double = 0
    Public Shared PanchAmritPensionMode As String = ""
    ''' <summary>
    ''' An Integer, unlike the Double modal pension and single premium beside it; assigning a Double
    ''' here rounds to the nearest whole number, with halves going to the even neighbour, so 2500.5
    ''' stores 2500 and 2501.5 stores 2502.
    ''' </summary>
    Public Shared PanchAmritAnnualisedPension As Integer = 0
    Public Shared NRoutgorec As Integer = 0
    Public Shared freepay As Integer = 0
    Public Shared HealthPlusminimumpremium As Double = 0
    Public Shared child_name As String = String.Empty
    Public Shared cash_req As String = String.Empty
    Public Shared fromage As String = String.Empty
    Public Shared toage As String = String.Empty
    Public Shared birthwish As Boolean = False
    Public Shared marriwish As Boolean = False
    Public Shared GS As Boolean = False
    Public Shared RR As Boolean = False
    Public Shared RRPREMIUM As Boolean = False
    Public Shared GS100 As Boolean = False
    Public Shared RR100 As Boolean = False
    Public Shared age_txt As String = String.Empty
    Public Shared title_txt As String = String.Empty
    Public Shared dob_txt As String = String.Empty
    Public Shared txt_sav As String = String.Empty

    Public Shared NormalCoverSA As Double = 0
    Public Shared AccidentCoverSA As Double = 0
    Public Shared RR100Premium As Double = 0
    Public Shared RetireAndRelaxPlanJointLife_Husband As Boolean = False
    Public Shared RetireAndRelaxPlanJointLife_Wife As Boolean = False
    Public Shared AccidentRiskCoverOnHusbandLive As Double = 0
    Public Shared AccidentRiskCoverOnWifeLive As Double = 0
    Public Shared SAOnHusbandLive As Double = 0
    Public Shared SAOnWifeLive As Double = 0
    Public Shared Female_PolicyTerm As Integer = 0
    Public Shared Male_PolicyTerm As Integer = 0
    Public Shared MaturityOnHusbandLive As Double = 0
    Public Shared MaturityOnWifeLive As Double = 0
    Public Shared RetireAndRelaxPlan89 As Boolean = False
    ''' <summary>
    ''' Text, while the other both-lives amounts around it are Double.
    ''' </summary>
    Public Shared NormalRiskCoverOnBothLive As String = String.Empty
    Public Shared AccidentRiskCoverOnBothLive As Double = 0
    Public Shared SAOnBothLive As Double = 0
    Public Shared MaturityOnBothLive As Double = 0
    Public Shared CashReq As String = String.Empty
    Public Shared StartingYear As String = String.Empty
    Public Shared ContinueYear As String = String.Empty
    Public Shared sentBackFrom02 As Boolean = False
    Public Shared RegBitUlip As Boolean = False
    Public Shared AlreadyFilled As Integer = 0
    Public Shared IllusDate As String = 0
    Public Shared lastIllustration As Integer = 0

    ''' <summary>
    ''' Built from Now once, when q is initialized, as day/month/year with no zero padding, so the
    ''' day and month parts can be one or two characters long and the value does not change if the
    ''' program runs past midnight.
    ''' </summary>
    Public Shared BirthDate As String = Now.Day & "/" & Now.Month & "/" & Now.Year
    Public Shared ageCalculatedBit As Boolean = False

    Public Shared Trollylines As Integer = 0
    ''' <summary>
    ''' All six per-line arrays are String and start with one element; the two totals below are
    ''' Double, so any arithmetic on the array entries goes through implicit conversion from text.
    ''' </summary>
    Public Shared basketplan() As String = New String(0) {}
    Public Shared basketSA() As String = New String(0) {}
    Public Shared basketPrm() As String = New String(0) {}
    Public Shared basketPolTerm() As String = New String(0) {}
    Public Shared basketPPT() As String = New String(0) {}
    Public Shared basketPlanSuperCode() As String = New String(0) {}
    Public Shared basketSAtotal As Double = 0
    Public Shared basketPRMtotal As Double = 0


    ''' <summary>
    ''' Starts True, unlike every other Boolean field in this class, which starts False.
    ''' </summary>
    Public Shared ULIP As Boolean = True
    Public Shared TPR As Double = 0


    Public Shared Eage As Integer = 0
    Public Shared Eprm As Double = 0
    Public Shared Eppt As Integer = 0
    Public Shared Epolterm As Integer = 0
    Public Shared Egrowthrate As Double = 0
    Public Shared Esa As Double = 0
    Public Shared EBonusRate As Double = 0
    Public Shared EFAB As Double = 0
    Public Shared EMaturityAmount As Double = 0
    Public Shared EtestCase As String = ""


    Public Shared JSage As Integer = 0
    Public Shared JSprm As Double = 0
    Public Shared JSppt As Integer = 0
    Public Shared JSpolterm As Integer = 0
    Public Shared JSgrowthrate As Double = 0
    Public Shared ForeCastBonusBit As Boolean = False
    Public Shared ageEnteredBit As Boolean = False
    Public Shared FAB As Double = 0
    Public Shared BonusRate As Double = 0
    ''' <summary>
    ''' Starts at 10 rather than 0, so code that reads it before assigning it gets 10.
    ''' </summary>
    Public Shared DiscountRate As Double = 10
    Public Shared RPdp As Integer = 0
    Public Shared RPname As String = ""
    Public Shared RPtitle As String = ""
    Public Shared RPage As Integer = 0
    Public Shared RPsurName As String = ""
    Public Shared RPCusCode As String = ""
    Public Shared FinPlanSrlNo As Integer = 0
    Public Shared Intel01GRC As Integer = 0
    Public Shared lastRowWritten As String = -1
    Public Shared lineswritten As Integer = -1

    ''' <summary>
    ''' The three connection strings spell out the provider themselves rather than reading this
    ''' field, so changing it alone does not change which provider they use.
    ''' </summary>
    Public Shared providername As String = "Microsoft.Jet.OLEDB.4.0"
    Public Shared password As String = ""
    Public Shared username As String = ""
    Public Shared key As Integer = 2
    Public Shared SearchFamilyCode As String = ""
    Public Shared SearchFamilyName As String = ""
    Public Shared SearchCustomerCode As String = ""
    Public Shared SearchCustomerName As String = ""
    Public Shared FamilyCustomerFlag As Boolean = False
    ''' <summary>
    ''' Identical text to strConnXLDB and strConnAgent, built the same way from
    ''' Application.StartupPath.
    ''' </summary>
    Public Shared ConnStringAVO As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    Public Shared PresentationSrlNo As Integer = 0


#Region "Tax Release"
    Public Shared TaxSavingsRate As Double = 0
#End Region
    Public Shared MaturityValue191 As Double = 0
    Public Shared ExistingJeevanAnandSA As Double = 0
    Public Shared PremiumBudget As Double = 0
    Public Shared CoverBudget As Double = 0
    ''' <summary>
    ''' Shared fields are initialized in the order written, so this copies TaxSavingsRate's starting
    ''' value of 0 once; later assignments to TaxSavingsRate do not flow into comQTaxRate.
    ''' </summary>
    Public Shared comQTaxRate As Double = TaxSavingsRate
    Public Shared comQUOTEno As Integer = 0
    Public Shared comNameTitle As String = ""
    Public Shared comName As String = ""
    Public Shared comAge As Integer = 0
    Public Shared comPlan As String = ""
    Public Shared comPolTerm As Integer = 0
    Public Shared comPPT As Integer = 0
    Public Shared comDPAP As Integer = 0
    Public Shared comMode As String = ""
    Public Shared comSA As Double = 0
    Public Shared comBasePrmS As Double = 0
    ''' <summary>
    ''' Each cover (base, TR, AB, CIR, PWB) and the total carries the same six suffixes S, Y, H, Q,
    ''' Mo and MECSSSS; a new cover or mode needs the full set added to stay in step with the
    ''' others.
    ''' </summary>
    Public Shared comBasePrmY As Double = 0
    Public Shared comBasePrmH As Double = 0
    Public Shared comBasePrmQ As Double = 0
    Public Shared comBasePrmMo As Double = 0
    Public Shared comBasePrmMECSSSS As Double = 0
    Public Shared comTRsa As Double = 0
    Public Shared comTRprmS As Double = 0
    Public Shared comTRprmY As Double = 0
    Public Shared comTRprmH As Double = 0
    Public Shared comTRprmQ As Double = 0
    Public Shared comTRprmMo As Double = 0
    Public Shared comTRprmMECSSSS As Double = 0
    Public Shared comABsa As Double = 0
    Public Shared comABprmS As Double = 0
    Public Shared comABprmY As Double = 0
    Public Shared comABprmH As Double = 0
    Public Shared comABprmQ As Double = 0
    Public Shared comABprmMo As Double = 0
    Public Shared comABprmMECSSSS As Double = 0
    Public Shared comCIRsa As Double = 0
    Public Shared comCIRprmS As Double = 0
    Public Shared comCIRprmY As Double = 0
    Public Shared comCIRprmH As Double = 0
    Public Shared comCIRprmQ As Double = 0
    Public Shared comCIRprmMo As Double = 0
    Public Shared comCIRprmMECSSSS As Double = 0
    Public Shared comPWBsa As Double = 0
    Public Shared comPWBprmS As Double = 0
    Public Shared comPWBprmY As Double = 0
    Public Shared comPWBprmH As Double = 0
    Public Shared comPWBprmQ As Double = 0
    Public Shared comPWBprmMo As Double = 0
    Public Shared comPWBprmMECSSSS As Double = 0
    Public Shared comTotalPrmS As Double = 0
    Public Shared comTotalPrmY As Double = 0
    Public Shared comTotalPrmH As Double = 0
    Public Shared comTotalPrmQ As Double = 0
    Public Shared comTotalPrmMo As Double = 0
    Public Shared comTotalPrmMECSSSS As Double = 0
    Public Shared comInvRate As Double = 0
    Public Shared comLARate179 As Double = 0
    Public Shared comMatAmount As Double = 0
    Public Shared comCashValue As Double = 0
    Public Shared comPensionMode As String = ""
    Public Shared comPensionType As Integer = 0
    Public Shared comCommutationAmount As Double = 0
    Public Shared comPensionPurchasePrice As Double = 0
    Public Shared comPensionAmountY As Double = 0
    Public Shared comPensionAmountH As Double = 0
    Public Shared comPensionAmountQ As Double = 0
    Public Shared comPensionAmountM As Double = 0
    Public Shared comQW1AgeF As Integer = 0
    Public Shared comQW1AgeT As Integer = 0
    Public Shared comQW1Amount As Double = 0
    Public Shared comQW2AgeF As Integer = 0
    Public Shared comQW2AgeT As Integer = 0
    Public Shared comQW2Amount As Double = 0
    Public Shared comQW3AgeF As Integer = 0
    Public Shared comQW3AgeT As Integer = 0
    Public Shared comQW3Amount As Double = 0
    Public Shared comQGrowthRate As Double = 0
    Public Shared comFMCrate As Double = 0
    Public Shared ComFundType As String = 0

    Public Shared planSelected As String = ""
    Public Shared ProspectsAge As Integer = 0
    Public Shared SelectedQuotationNo As Integer = 0
    Public Shared CusFamIndicator As String = ""
    Public Shared FamCode As Integer = 0
    Public Shared SelectedCustomerCodes(0) As Integer
    Public Shared IndexValue As Integer = 0
    Public Shared SelectedCusFamCode As Integer = 0

    ''' <summary>
    ''' Declared with upper bound 0, each of these arrays has exactly one element and reads 0 at
    ''' index 0 before it is resized.
    ''' </summary>
    Public Shared T814(0) As Double
    Public Shared T815(0) As Double
    Public Shared T88(0) As Double
    Public Shared T90(0) As Double
    Public Shared T91(0) As Double
    Public Shared T89(0) As Double
    Public Shared T133(0) As Double
    Public Shared T164(0) As Double
    Public Shared T16401(0) As Double
    Public Shared T190R(0) As Double
    Public Shared T190_1(0) As Double
    ''' <summary>
    ''' For this and the other two-dimensional arrays (T4801, T162R, T162_01, T167R, BONRATE), ReDim
    ''' Preserve can change only the last dimension; changing the first needs a plain ReDim, which
    ''' clears the contents.
    ''' </summary>
    Public Shared T48(0, 0) As Double
    Public Shared T4801(0, 0) As Double
    Public Shared T162R(0, 0) As Double
    Public Shared T162_01(0, 0) As Double
    Public Shared T167R(0, 0) As Double
    Public Shared DAB162(0) As Double
    Public Shared T147148(0) As Double

    Public Shared T147148_1(0) As Double
    Public Shared T169R(0) As Double
    Public Shared T169_1(0) As Double
    Public Shared FAB2011(0) As Double

    Public Shared BONRATE(0, 0) As Double
    Public Shared T189(0) As Double
    Public Shared SVEnd(0) As Double
    Public Shared SVF149(0) As Double
    Public Shared T162_1(0) As Double
    Public Shared T167(0) As Double
    Public Shared RetireAndRelexMulti As Boolean = False
    Public Shared NewSystemTPRate As Double = 0
    Public Shared NewSystemDABrate As Double = 0
    Public Shared NewSystem147148rate As Double = 0
    Public Shared newsystemFABrate As Double = 0
    Public Shared NewSystemBonusRate As Double = 0
    Public Shared NewSystemPensionRate As Double = 0
    Public Shared NewSystemSVEndFactor As Double = 0
    Public Shared NewSystemSVfactor149 As Double = 0
    Public Shared NewSystemTPrate162_1 As Double = 0
    Public Shared NewSystemTPrate167 As Double = 0

    Public Shared Sub AddTermAnd05Prm(ByVal PolTerm As Object, ByVal YlyPrm As Object)
    End Sub

    ''' <summary>
    ''' Returns the same folder the connection strings are built from, which is where the .mdb file
    ''' is looked up.
    ''' </summary>
    Public Shared Function appPath() As String
        Return Application.StartupPath
    End Function

    ''' <summary>
    ''' Returns whole years between two dates given as day, month and year integers: it subtracts
    ''' days, then months, then years, borrowing from the next larger part when one would go
    ''' negative, then applies agetype. "C" gives completed years, "S" adds one when more than five
    ''' months have passed, "X" always adds one, and any other agetype returns 0. Example: dob
    ''' 15/8/Y, current 10/3/(Y+44): the day borrow makes the month 2, the month borrow makes it 14
    ''' with year Y+43, so months is 6 and years 43; "C" returns 43, "S" and "X" return 44.
    ''' </summary>
    Public Shared Function CalculateAge(ByVal dob_dd As Integer, ByVal dob_mm As Integer, ByVal dob_yy As Integer, ByVal cdd As Integer, ByVal cmm As Integer, ByVal cyy As Integer, Optional ByVal agetype As String = "C") As Integer
        Dim ageResult As Integer = 0
        Dim days, months, years As Integer
        ' The day borrow adds a fixed 30 and takes one month, and days itself never reaches the
        ' result, so the borrow matters only through that month: one day short of the birthday in
        ' the birth month (day 19 against 20) turns a zero-month gap into 11 months and one year
        ' fewer.
        If cdd >= dob_dd Then
            days = cdd - dob_dd
        Else
            cdd = cdd + 30
            cmm = cmm - 1
            days = cdd - dob_dd
        End If
        If cmm >= dob_mm Then
            months = cmm - dob_mm
        Else
            cmm = cmm + 12
            cyy = cyy - 1
            months = cmm - dob_mm
        End If
        years = cyy - dob_yy
        ' In that one-day-short case months is 11, so "S" adds the year back; "S" and "C" differ
        ' whenever months is 6 to 11.
        If agetype = "S" Then
            If months > 5 Then years = years + 1
            ageResult = years
        End If
        If agetype = "X" Then
            years = years + 1
            ageResult = years
        End If
        If agetype = "C" Then ageResult = years
        Return ageResult
    End Function

    Private Shared Sub CalculateAge_A()
    End Sub

    ''' <summary>
    ''' Returns True only when the text splits into numeric day, month and year parts and the day
    ''' fits the month. Range errors show a message box before returning False. The day comes from
    ''' characters 1-2, the month from 4-5 and the year from character 7 onward, so the separators
    ''' at 3 and 6 are never checked. Day and month must be two digits: text starting "5/3/" gives a
    ''' day part of "5/", which fails the numeric test.
    ''' </summary>
    Public Shared Function ChkDate(ByVal sDate As String, ByVal DateFormatIndian As Boolean) As Boolean
        Dim result As Boolean
        Dim valid As Boolean = False
        Dim done As Boolean = False
        Dim failed As Boolean = False
        Dim yyyy As Object
        Dim msg, mm, dd As String
        Try
            valid = True
            msg = ""
            mm = Mid(sDate, 4, 2)
            dd = Mid(sDate, 1, 2)
            yyyy = Mid(sDate, 7, 11)
            ' Input with a blank or non-numeric day, month or year part is stopped here, and it
            ' is stopped with no message.
            If Not (Not Trim(dd) = "" And Not Trim(mm) = "" And Not Trim(yyyy) = "") Then
                valid = False
            ElseIf Not (IsNumeric(dd) And IsNumeric(mm) And IsNumeric(yyyy)) Then
                valid = False
            ElseIf mm <= 0 Or mm > 12 Then
                msg &= "Enter Months Between 1 TO 12" & vbCrLf
                MsgBox(msg, MsgBoxStyle.Information)
                valid = False
                done = True
            Else
                ' Months 1, 3, 5, 7, 8, 10 and 12 allow up to 31 days and months 4, 6, 9 and 11 up
                ' to 30; each limit has its own message, and a day of 0 or less fails too.
                If mm = 1 Or mm = 3 Or mm = 5 Or mm = 7 Or mm = 8 Or mm = 10 Or mm = 12 Then
                    If dd <= 0 Or dd > 31 Then
                        msg &= "Enter Days Between 1 TO 31" & vbCrLf
                        MsgBox(msg, MsgBoxStyle.Information)
                        valid = False
                        done = True
                    End If
                ElseIf mm = 4 Or mm = 6 Or mm = 9 Or mm = 11 Then
                    If dd <= 0 Or dd > 30 Then
                        msg &= "Enter Days Between 1 TO 30" & vbCrLf
                        MsgBox(msg, MsgBoxStyle.Information)
                        valid = False
                        done = True
                    End If
                ElseIf mm = 2 And (yyyy Mod 4 <> 0 Or (yyyy Mod 100 = 0 And yyyy Mod 400 <> 0)) Then
                    If dd <= 0 Or dd > 28 Then
                        msg &= "Enter Days Between 1 TO 28" & vbCrLf
                        MsgBox(msg, MsgBoxStyle.Information)
                        valid = False
                        done = True
                    End If
                Else
                    If dd <= 0 Or dd > 29 Then
                        msg &= "Enter Days Between 1 TO 29" & vbCrLf
                        MsgBox(msg, MsgBoxStyle.Information)
                        valid = False
                        done = True
                    End If
                End If
                If Not done Then
                    If Not done Then
                        If Not done Then
                            If Not done Then done = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' An exception raised during the checks leaves valid False and shows no message.
            valid = False
            failed = True
        End Try
        ' The loop always ends with result equal to valid: on the first pass when done is set or
        ' nothing failed, otherwise on the second pass after done is set.
        Do
            If done Or Not failed Then
                done = False
                result = valid
                Exit Do
            End If
            done = True
        Loop While done
        Return result
    End Function

    ''' <summary>
    ''' Copies every row of customernameandaddress, ordered by csrfamilycode then csrname, into DGV1
    ''' on Form2A, one record per grid row in columns 0 to 6. Reaching the form through My.Forms
    ''' fills the default instance's grid, not that of a Form2A created with New.
    ''' </summary>
    Public Shared Sub filldgv1_A()
        ' Starting at two rows and adding one after each write keeps rowIndex below RowCount, so
        ' DGV1(c, rowIndex) always addresses an existing row; with n records the count reaches n +
        ' 2 and the final subtraction leaves n + 1, so 3 records end with 4 rows and none leave 1.
        My.Forms.Form2A.DGV1.RowCount = 2
        Dim rowIndex As Integer = 0
        Dim conn As OleDbConnection
        Dim reader As OleDbDataReader
        Dim sql As String = "select * from  customernameandaddress order by  csrfamilycode, csrname"
        conn = New OleDbConnection(strConnXLDB)
        If conn.State = ConnectionState.Open Then conn.Close()
        ' Nothing here catches exceptions, so a missing database file or table, or a column name
        ' that the reader does not have, raises an exception in the caller.
        conn.Open()
        reader = New OleDbCommand(sql, conn).ExecuteReader()
        While reader.Read()
            My.Forms.Form2A.DGV1(0, rowIndex).Value = reader("CSRNameTitle")
            My.Forms.Form2A.DGV1(1, rowIndex).Value = reader("CSRName")
            ' The date column joins the three stored day, month and year values with "/" exactly
            ' as they come back, with no padding or validation.
            My.Forms.Form2A.DGV1(2, rowIndex).Value = reader("CSRdobDD") & "/" & reader("CSRdobMM") & "/" & reader("CSRdobYYYY")
            My.Forms.Form2A.DGV1(3, rowIndex).Value = reader("CSRMobileno")
            My.Forms.Form2A.DGV1(4, rowIndex).Value = reader("CSRemailid")
            My.Forms.Form2A.DGV1(5, rowIndex).Value = reader("CSRadd")
            My.Forms.Form2A.DGV1(6, rowIndex).Value = reader("CSRno")
            rowIndex = rowIndex + 1
            My.Forms.Form2A.DGV1.RowCount = My.Forms.Form2A.DGV1.RowCount + 1
        End While
        conn.Close()
        My.Forms.Form2A.DGV1.RowCount = My.Forms.Form2A.DGV1.RowCount - 1
    End Sub

    Public Shared Sub filldvg1_A_SELECT(ByVal Len As Object)
    End Sub

    End Class

End Module
